Imports Xunit
Imports System.Windows.Forms
Imports nsEcoSystem

''' <summary>frmMCaricoScarico's browse buttons and stock label, on a load opened as frmVCaricoScarico opens it; ndSfogliaFile's browse button.</summary>
<Collection("ambiente")>
Public Class SfogliaTest
    ''' <summary>
    ''' The collection fixture shared by every class in collection "ambiente", so rows inserted by
    ''' one test stay in the database for the others.
    ''' </summary>
    Private ReadOnly a As clsAmbiente

    Public Sub New(a As clsAmbiente)
        Me.a = a
    End Sub

    ''' <summary>Carico / Scarico, Nuovo, carico: prova runs on the open frmMCaricoScarico, which is then closed unsaved.</summary>
    Private Sub fnSuCarico(prova As Action(Of frmMCaricoScarico))
        ' Everything runs in one Invoke on the UI thread. PerformClick on a button that opens a
        ' modal form does not return until that form closes, so both answers are queued with
        ' fnRispondi before btnNuovo is clicked at the end.
        a.fnSuUI(Sub()
                     a.frm.MainMenuStrip.Items("btnCaricoScarico").PerformClick()
                     Dim v = Application.OpenForms.OfType(Of frmVCaricoScarico).First
                     ' Pressing Nuovo first shows the Carico/Scarico chooser. Its Carico button
                     ' then opens frmMCaricoScarico, which the next queued answer handles.
                     clsAmbiente.fnRispondi(Of frmScegliCaricoScarico)(Sub(f) CType(f.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items("btnCarico").PerformClick())
                     clsAmbiente.fnRispondi(Of frmMCaricoScarico)(Sub(f)
                                                                      prova(f)
                                                                      ' Closing the edit form ends the modal chain, so the
                                                                      ' btnNuovo click returns and v.Close runs.
                                                                      f.Close()
                                                                  End Sub)
                     CType(v.Controls.Find("mnu", True)(0), nsClient.tlsMenuVista).btnNuovo.PerformClick()
                     v.Close()
                 End Sub)
    End Sub

    ''' <summary>The next picker of type T: the row whose colonna shows valore, or closed without a choice when valore is Nothing.</summary>
    Public Shared Sub fnScegli(Of T As nsClient.frmModelloVista)(colonna As String, valore As Object)
        ' The picker opens modally from a browse button pressed later, so this must be called
        ' before that press. Its timer keeps polling until a visible form of type T appears.
        clsAmbiente.fnRispondi(Of T)(Sub(f)
                                         If valore Is Nothing Then
                                             f.Close()
                                             Exit Sub
                                         End If
                                         ' First throws when no row matches, which fails the test.
                                         ' valore.Equals compares types too, so the value must
                                         ' have the cell's type: a String for a text column.
                                         Dim r = f.dgv.dgv.Rows.Cast(Of DataGridViewRow).First(Function(x) valore.Equals(x.Cells(colonna).Value))
                                         ' Setting CurrentCell selects the row that the picker's
                                         ' fnScegli takes as the choice.
                                         f.dgv.dgv.CurrentCell = r.Cells(colonna)
                                         f.fnScegli()
                                     End Sub)
    End Sub

    ''' <summary>The browse button of the field campo, pressed.</summary>
    Public Shared Sub fnSfoglia(f As Form, campo As String)
        ' The field control holds a child Button captioned "...". Find(...)(0) throws when no
        ' control has the name campo.
        f.Controls.Find(campo, True)(0).Controls.OfType(Of Button).First(Function(b) b.Text = "...").PerformClick()
    End Sub

    <Fact>
    Public Sub azienda_e_sede_scelte_riempiono_il_trasportatore_nessuna_scelta_non_cambia_nulla()
        ' Rows are written straight to the database so the pickers list them. The sede is tied to
        ' the company through id_Padre and marked as the legal office.
        a.db.fnExeScalar("insert into aziende (id, ragioneSociale, codiceFiscale, autAlbo) values (980801, 'Trasporti Sfoglia srl', 'SFGTRS80A01H612X', 'TN/0801')")
        a.db.fnExeScalar("insert into aziende_sedi (id, id_Padre, nRiga, sedeLegale, indirizzo, nCivico, cap, comune, provincia) values (980802, 980801, 1, 1, 'Via Sfoglia', '8', '38068', 'Rovereto', 'TN')")
        Dim scelto, dopo As Object()
        fnSuCarico(Sub(f)
                       CType(f.Controls.Find("tabIndirizzi", True)(0), TabControl).SelectTab("trasportatore")
                       ' Two answers are queued in the order the pickers appear: the company
                       ' first, then one of its sedi.
                       fnScegli(Of frmVAziende)("ragioneSociale", "Trasporti Sfoglia srl")
                       fnScegli(Of frmVAziende_Sedi)("indirizzo", "Via Sfoglia")
                       fnSfoglia(f, "id_Aziende__Tra")
                       ' The same record object is read again after the cancelled browse, so dopo
                       ' shows whatever that browse changed.
                       Dim r = f.s.dati.lstRecord(0)
                       scelto = {r("id_Aziende__Tra"), r("traRagioneSociale"), r("traAutAlbo"), r("traIndirizzo"), r("traNCivico"), r("traComune")}
                       fnScegli(Of frmVAziende)("ragioneSociale", Nothing)
                       fnSfoglia(f, "id_Aziende__Tra")
                       dopo = {r("id_Aziende__Tra"), r("traRagioneSociale"), r("traAutAlbo"), r("traIndirizzo"), r("traNCivico"), r("traComune")}
                   End Sub)
        ' Object arrays are compared element by element with Equals, so the id must be the Long
        ' 980801L. The Integer 980801 would not match.
        Assert.Equal(New Object() {980801L, "Trasporti Sfoglia srl", "TN/0801", "Via Sfoglia", "8", "Rovereto"}, scelto)
        Assert.Equal(scelto, dopo)
    End Sub

    <Fact>
    Public Sub comune_scelto_riempie_cap_comune_istat_e_indirizzo()
        Dim scelto As Object() = Nothing
        fnSuCarico(Sub(f)
                       ' Only the comuni picker is answered, with the row whose frazione is Marco.
                       ' The frazione lands in proIndirizzo and the rest in the CAP, comune and
                       ' ISTAT fields.
                       fnScegli(Of frmVComuni)("frazione", "Marco")
                       fnSfoglia(f, "proCAP")
                       Dim r = f.s.dati.lstRecord(0)
                       scelto = {r("proCAP"), r("proComune"), r("proProvincia"), r("proIstatComune"), r("proIstatProvincia"), r("proIndirizzo")}
                   End Sub)
        Assert.Equal(New Object() {"38068", "Rovereto", "TN", "161", "022", "Marco"}, scelto)
    End Sub

    <Fact>
    Public Sub cer_scelto_e_quantita_muovono_la_giacenza()
        Dim cer As Object() = Nothing, giacenze As New List(Of String), invariato As Boolean
        fnSuCarico(Sub(f)
                       Dim lbl = f.Controls.Find("lblGiacenza", True)(0)
                       ' The CER value and stock label before a cancelled pick; closing the picker
                       ' without a choice must leave both unchanged.
                       Dim prima = {f.s.dati.record("cer"), lbl.Text}
                       fnScegli(Of frmVCER)("cer", Nothing)
                       fnSfoglia(f, "CER")
                       invariato = prima.SequenceEqual({f.s.dati.record("cer"), lbl.Text})
                       fnScegli(Of frmVCER)("cer", "200307")
                       fnSfoglia(f, "CER")
                       cer = {f.s.dati.record("cer"), f.s.dati.record("descrizioneCer")}
                       giacenze.Add(lbl.Text)
                       ' The label follows the typed quantity, giving stock + 12.5. When the
                       ' verified quantity is set it wins over quantitaKg, as in fnGiacenza's
                       ' coalesce, giving stock + 10.
                       f.Controls.Find("quantitaKg", True)(0).Text = "12,5"
                       giacenze.Add(lbl.Text)
                       f.Controls.Find("quantitaKgVerificato", True)(0).Text = "10"
                       giacenze.Add(lbl.Text)
                   End Sub)
        ' Read after the form closed unsaved, so the register does not include this load. Example:
        ' a stock of 70 gives the labels "70 Kg", then 82.5 and 80 in the current culture's
        ' format.
        Dim stock = fnGiacenza(a.db, "200307")
        Assert.Equal(New Object() {"200307", "rifiuti ingombranti"}, cer)
        Assert.True(invariato)
        Assert.Equal({stock.ToString & " Kg", (stock + 12.5D).ToString & " Kg", (stock + 10D).ToString & " Kg"}, giacenze)
    End Sub

    <Fact>
    Public Sub ndSfogliaFile_mette_il_file_scelto_nel_campo()
        ' GetTempFileName creates an empty file, so the dialog is given a path that exists.
        Dim file = IO.Path.GetTempFileName
        Dim nome As String = Nothing
        a.fnSuUI(Sub()
                     ' A bare host form, so ndSfogliaFile is tested without the program's own
                     ' forms.
                     Dim w As New Form With {.Text = "ndSfogliaFile"}
                     Dim c As New ndSfogliaFile With {.Dock = DockStyle.Top}
                     w.Controls.Add(c)
                     w.Show()
                     ' Queued before the browse click, because the file dialog is modal.
                     fnRispondiFile(file)
                     fnSfoglia(w, "ndNomeFile")
                     nome = c.ndNomeFile.Text
                     w.Close()
                 End Sub)
        Assert.Equal(file, nome)
    End Sub

    ''' <summary>The next file dialog: the path typed as the file name, then Open.</summary>
    Private Shared Sub fnRispondiFile(percorso As String)
        ' Mono's file dialog is a DialogForm, found by type name rather than by type.
        clsAmbiente.fnRispondiNome("DialogForm", Sub(f)
                                         Dim controlli = fnControlli(f)
                                         ' GetType Is matches only the exact ComboBox type. The
                                         ' file-name box is taken as the first such combo whose
                                         ' text is empty.
                                         controlli.First(Function(x) x.GetType Is GetType(ComboBox) AndAlso x.Text = "").Text = percorso
                                         CType(controlli.First(Function(x) TypeOf x Is Button AndAlso x.Text = "Open"), Button).PerformClick()
                                     End Sub)
    End Sub

    ''' <summary>The stock of cer as the register has it (loads in, the rest out, the verified kg first).</summary>
    Public Shared Function fnGiacenza(db As ns.nsDB.clsSqlDb, cer As String) As Decimal
        ' tipoRecord 0 counts as +1 and every other value as -1, using the verified kg when
        ' present. The outer coalesce gives 0 for a CER with no rows. Example: a load of 100 kg
        ' verified at 90 plus an unload of 30 gives 60.
        Dim cmd As New SqlClient.SqlCommand("select coalesce(sum((case tipoRecord when 0 then 1 else -1 end) * coalesce(quantitaKgVerificato, quantitaKg)), 0) from vRegistroCS where cer=@cer")
        cmd.Parameters.AddWithValue("@cer", cer)
        Return CDec(db.fnExeScalar(cmd))
    End Function

    Private Shared Function fnControlli(c As Control) As IEnumerable(Of Control)
        ' Depth-first pre-order: each control comes before its own descendants, at every nesting
        ' level.
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(fnControlli(x)))
    End Function
End Class
