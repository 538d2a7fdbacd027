Imports System.IO
Imports System.Xml.Linq
Imports Xunit
Imports System.Windows.Forms
Imports nsServer.clsFunzioniCustom
Imports <xmlns:w="http://schemas.openxmlformats.org/wordprocessingml/2006/main">
Imports <xmlns:wp="http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing">

''' <summary>The printed formulario: frmVCaricoScarico's Stampa fills formulario.docx through clsStampaFormulario.</summary>
<Collection("ambiente")>
Public Class StampaTest
    Private ReadOnly a As clsAmbiente
    ''' <summary>
    ''' The context for a load (tipoRecord 0), passed to both infoTabella and salva. Keys ignore
    ''' case.
    ''' </summary>
    Private ReadOnly carico As New Dictionary(Of String, Object)(New ns.ndGen.clsCaseInsensitiveEqualityComparer) From {{"tipoRecord", 0}}
    ' Where nsEcoSystem.exe is: its settings place the templates (modelli) and the prints (stampe) here.
    Private ReadOnly cartellaProgramma As String = Path.GetDirectoryName(New Uri(GetType(nsEcoSystem.frmAvvio).Assembly.CodeBase).LocalPath)
    ''' <summary>
    ''' An empty context, for tables that need none.
    ''' </summary>
    Private ReadOnly nessuno As New Dictionary(Of String, Object)(New ns.ndGen.clsCaseInsensitiveEqualityComparer)

    Public Sub New(a As clsAmbiente)
        Me.a = a
    End Sub

    ''' <summary>A producer with its registered office in Milano, saved as the edit form saves it.</summary>
    Private Function fnProduttore() As Long
        Dim dati = a.RO.infoTabella("aziende", 0, enTipoOperazione.Aggiungi, nessuno, Nothing)
        dati.record("ragioneSociale") = "Produttore Stampa Srl"
        dati.record("codiceFiscale") = "01234567890"
        ' Rows added to this child table are saved together with the company by salva.
        Dim sedi = dati.lstTabelleMolti("aziende_sedi").dt
        Dim r = sedi.NewRow
        r("sedeLegale") = True
        r("indirizzo") = "Via Roma"
        r("nCivico") = "1"
        r("cap") = "20121"
        r("comune") = "Milano"
        r("provincia") = "MI"
        sedi.Rows.Add(r)
        ' An empty error list means the save passed validation. dati.id is read only after the
        ' save.
        Assert.Empty(a.RO.salva(dati, enTipoOperazione.Aggiungi, nessuno).lstCampiErrori)
        Return dati.id
    End Function

    ''' <summary>A load from the producer's plant in Bergamo to our R13 plant, with its fields set as the edit form sets them.</summary>
    Private Function fnSalvaCarico(nFormulario As String, campi As Dictionary(Of String, Object)) As Long
        Dim ris As clsInfoTabellaRis = Nothing
        ' ris goes in as Nothing and is filled by the call with the defaults used below.
        Dim dati = a.RO.infoTabella("formulari", 0, enTipoOperazione.Aggiungi, carico, ris)
        For Each kv In ris.lstDefault
            ' Defaults fill only blank fields. DBNull.ToString is "", so null columns get their
            ' default too.
            If dati.record(kv.Key).ToString = "" Then dati.record(kv.Key) = kv.Value
        Next
        dati.record("nFormulario") = nFormulario
        dati.record("dataRegistrazione") = Now.Date
        dati.record("dataFormulario") = Now.Date
        dati.record("cer") = "150101"
        dati.record("descrizioneCer") = "imballaggi in carta e cartone"
        dati.record("proRagioneSociale") = "Produttore Stampa Srl"
        dati.record("proIndirizzo") = "Via Dante"
        dati.record("proNCivico") = "7"
        dati.record("proCAP") = "24121"
        dati.record("proComune") = "Bergamo"
        dati.record("proProvincia") = "BG"
        ' Applied last, so the caller's values override the fixed ones above.
        For Each kv In campi
            dati.record(kv.Key) = kv.Value
        Next
        Assert.Empty(a.RO.salva(dati, enTipoOperazione.Aggiungi, carico).lstCampiErrori)
        Return dati.id
    End Function

    ''' <summary>Prints the formulario id; each box of the new .docx in stampe, read from its word/document.xml: its $placeholder$ and its text.</summary>
    Private Function fnStampa(id As Long) As Dictionary(Of String, String)
        Dim cartella = Path.Combine(cartellaProgramma, "stampe")
        ' A snapshot of existing prints. The new print is the single file not in it, and Single
        ' throws if the click wrote no file or more than one. A missing folder gives an empty
        ' snapshot.
        Dim prima = If(Directory.Exists(cartella), Directory.GetFiles(cartella), {})
        fnClickStampa(id)
        Dim caselle As New Dictionary(Of String, String)
        ' A .docx is a zip archive, and word/document.xml holds the body with the text boxes.
        Using zip As New Compression.ZipArchive(File.OpenRead(Directory.GetFiles(cartella).Except(prima).Single)), s = zip.GetEntry("word/document.xml").Open
            ' Only anchored drawings whose docPr descr is set are kept. The descr holds the
            ' $placeholder$ name.
            For Each casella In XDocument.Load(s, LoadOptions.PreserveWhitespace)...<wp:anchor>.Where(Function(x) x.<wp:docPr>.@descr <> "")
                ' Runs are concatenated within a paragraph, and paragraphs are joined with vbCr. A
                ' repeated descr keeps the last box.
                caselle(casella.<wp:docPr>.@descr) = String.Join(vbCr, casella...<w:txbxContent>.<w:p>.Select(Function(p) String.Concat(p...<w:t>.Select(Function(t) t.Value))))
            Next
        End Using
        Return caselle
    End Function

    ''' <summary>Clicks Stampa of frmVCaricoScarico on the row of id (0: no row); answers the message box if one shows and returns its text.</summary>
    Private Function fnClickStampa(id As Long) As String
        Dim messaggio As String = Nothing
        a.fnSuUI(Sub()
                     a.frm.MainMenuStrip.Items("btnCaricoScarico").PerformClick()
                     Dim f = a.frm.MdiChildren.OfType(Of nsEcoSystem.frmVCaricoScarico).Single
                     Dim griglia = f.dgv.dgv
                     ' Clearing CurrentCell leaves no row selected, so id 0 matches nothing.
                     griglia.CurrentCell = Nothing
                     For Each r As DataGridViewRow In griglia.Rows
                         If CLng(CType(r.DataBoundItem, DataRowView)("id")) = id Then griglia.CurrentCell = r.Cells("nFormulario")
                     Next
                     ' Stampa may show a modal message box, which blocks PerformClick. A timer on
                     ' the same UI thread polls for it.
                     Dim timer As New Timer With {.Interval = 100}
                     AddHandler timer.Tick, Sub()
                                                Dim m = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType.Name = "MessageBoxForm")
                                                If m Is Nothing OrElse Not m.Visible Then Exit Sub
                                                timer.Stop()
                                                ' Mono's MessageBoxForm keeps its text in the
                                                ' private field msgbox_text, read by reflection.
                                                messaggio = CStr(m.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m))
                                                ' Setting DialogResult closes the modal box, so the
                                                ' Stampa click can return.
                                                m.DialogResult = DialogResult.OK
                                            End Sub
                     timer.Start()
                     CType(f.Controls.Find("mnu", True)(0), nsClient.tlsMenuVista).btnStampa.PerformClick()
                     timer.Dispose()
                     f.Close()
                 End Sub)
        Return messaggio
    End Function

    <Fact>
    Public Sub stampa_del_formulario_selezionato_scrive_i_valori_nelle_caselle()
        Dim idPro = fnProduttore()
        Dim id = fnSalvaCarico("STAMPA-1", New Dictionary(Of String, Object) From {
            {"id_Aziende__Pro", idPro}, {"statoFisico", 3}, {"classePericolosita", 4}, {"normativaADR", True},
            {"quantitaKg", 1234.5D}, {"traRagioneSociale", "Trasporti Stampa Spa"}})
        Dim c = fnStampa(id)
        ' The producer box joins the name with the legal seat saved by fnProduttore. proIndirizzo
        ' instead shows the plant address set in fnSalvaCarico.
        Assert.Equal("Produttore Stampa Srl - Via Roma 1 - Milano (MI)", c("$proRagioneSociale$"))
        Assert.Equal("Via Dante, 7 24121 Bergamo (BG)", c("$proIndirizzo$"))
        Assert.Equal("STAMPA-1", c("$nFormulario$"))
        Assert.Equal("Trasporti Stampa Spa", c("$traRagioneSociale$"))
        ' statoFisico 3 marks only the third box; the unmarked boxes hold a single space.
        Assert.Equal({" ", " ", "X", " "}, {c("$statoFisico1$"), c("$statoFisico2$"), c("$statoFisico3$"), c("$statoFisico4$")})
        Assert.Equal({"X", " "}, {c("$adrSI$"), c("$adrNO$")})
        Assert.Equal({"X", " "}, {c("$rec$"), c("$smal$")})
        ' classePericolosita 4 is printed as HP4.
        Assert.Equal("HP4", c("$classePericolositaDesc$"))
        ' The quantity uses group separators and up to six decimals in the current culture, and
        ' the Kg box is marked.
        Assert.Equal({"X", 1234.5D.ToString("#,0.######")}, {c("$Kg$"), c("$quantitaKg$")})
    End Sub

    <Fact>
    Public Sub stampa_senza_riga_selezionata_lo_dice()
        ' id 0 matches no row, so Stampa answers with its message instead of printing.
        Assert.Equal("Selezionare il formulario da stampare", fnClickStampa(0))
    End Sub

    <Fact>
    Public Sub formulario_senza_quantita_ne_classe_lascia_vuote_le_loro_caselle()
        ' A quantity of 1 is given only to pass validation; it is cleared just below.
        Dim id = fnSalvaCarico("STAMPA-2", New Dictionary(Of String, Object) From {{"id_Aziende__Pro", fnProduttore()}, {"statoFisico", 1}, {"quantitaKg", 1D}})
        ' The edit form requires a quantity: the row loses it afterwards, as a row written before that rule.
        Dim cmd As New SqlClient.SqlCommand("update formulari set quantitaKg=null where id=@id")
        cmd.Parameters.AddWithValue("@id", id)
        a.db.fnExeScalar(cmd)
        Dim c = fnStampa(id)
        ' Without a quantity neither unit box is marked: a single space is an empty mark, and ""
        ' is an empty value.
        Assert.Equal({" ", ""}, {c("$Kg$"), c("$quantitaKg$")})
        Assert.Equal({" ", ""}, {c("$Litri$"), c("$quantitaLitri$")})
        Assert.Equal("", c("$classePericolositaDesc$"))
        ' normativaADR is left unset here, so ADR NO is marked.
        Assert.Equal({" ", "X"}, {c("$adrSI$"), c("$adrNO$")})
    End Sub
End Class
