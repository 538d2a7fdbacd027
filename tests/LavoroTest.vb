Imports Xunit
Imports System.Windows.Forms
Imports nsEcoSystem

''' <summary>The jobs Aziende, Carico / Scarico and Crea file MUD, as a user does them, and the rules they rest on.</summary>
<Collection("ambiente")>
Public Class LavoroTest
    ''' <summary>
    ''' The environment of the "ambiente" collection, received through the constructor, so these
    ''' tests run one after another with AmministrazioneTest's.
    ''' </summary>
    Private ReadOnly a As clsAmbiente
    ''' <summary>
    ''' xUnit builds a new instance for each test, so anno is the year before the one the test runs
    ''' in.
    ''' </summary>
    Private ReadOnly anno As Integer = Now.Year - 1

    Public Sub New(a As clsAmbiente)
        Me.a = a
    End Sub

    Private Shared Function fnCampo(f As Form, nome As String) As Control
        ' Nested containers are searched too, and a missing name throws IndexOutOfRangeException.
        Return f.Controls.Find(nome, True)(0)
    End Function

    Private Shared Function fnMenu(f As Form) As nsClient.tlsMenuVista
        ' The view's "mnu" toolbar, typed as tlsMenuVista, which exposes its Nuovo, Modifica,
        ' Duplica and Elimina buttons by name.
        Return CType(fnCampo(f, "mnu"), nsClient.tlsMenuVista)
    End Function

    ''' <summary>Makes the row of id the current row of the list form.</summary>
    Private Shared Sub fnSeleziona(f As nsClient.frmModelloVista, id As Long)
        Dim g = f.dgv.dgv
        ' The id comes from the bound DataRowView, not from a cell, so this works when the id
        ' column is hidden.
        Dim riga = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CLng(CType(r.DataBoundItem, DataRowView)("id")) = id)
        ' The current cell is the row's first visible one, since a hidden cell cannot be current.
        g.CurrentCell = riga.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
    End Sub

    Private Function fnValore(sql As String, ParamArray valori() As Object) As Object
        Dim cmd As New SqlClient.SqlCommand(sql)
        For i = 0 To valori.Length - 1
            ' Unlike the helper in AmministrazioneTest, Nothing is passed as it is, so callers
            ' give DBNull.Value for NULL columns.
            cmd.Parameters.AddWithValue("@p" & i, valori(i))
        Next
        Return a.db.fnExeScalar(cmd)
    End Function

    ''' <summary>A register row written straight into formulari (or formulari_recuperi with id_Padre); returns its id.</summary>
    Private Function fnRiga(tabella As String, campiValori As Dictionary(Of String, Object)) As Long
        Dim id = a.RO.fnNewId
        ' The caller's dictionary gets the new id, replacing any id it held.
        campiValori("id") = id
        ' Keys and Values of a Dictionary enumerate in matching order, so @p i carries the value
        ' of the i-th column. For example, {tipoRecord, cer} plus id gives "insert into formulari
        ' (tipoRecord,cer,id) values (@p0,@p1,@p2)".
        fnValore("insert into " & tabella & " (" & String.Join(",", campiValori.Keys) & ") values (" &
                 String.Join(",", campiValori.Keys.Select(Function(k, i) "@p" & i)) & ")", campiValori.Values.ToArray)
        Return id
    End Function

    <Fact>
    Public Sub aziende_nuovo_modifica_duplica_elimina_e_sedi()
        ' The random suffix makes the name filter see only this test's companies.
        Dim nome = "AZIENDA " & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim conteggi As New List(Of String), schedaSedi As String = Nothing, nSedi As Integer, idSede As Long
        ' The lowest id is taken as the company saved first; the copy is read with max(id).
        Dim fnId = Function() CLng(fnValore("select min(id) from aziende where ragioneSociale=@p0", nome))
        a.fnSuUI(Sub()
                     a.frm.MainMenuStrip.Items("btnAziende").PerformClick()
                     Dim f = a.frm.MdiChildren.OfType(Of frmVAziende).Single
                     Dim v As nsClient.frmModelloVista = f
                     ' The name filter is applied first, so the count starts at "0" and follows
                     ' only these rows.
                     fnCampo(f, "fltRagioneSociale").Text = nome
                     conteggi.Add(fnCampo(f, "lblNAziende").Text)

                     clsAmbiente.fnRispondi(Of frmMAziende)(Sub(m)
                                                                fnCampo(m, "codice").Text = "901"
                                                                fnCampo(m, "ragioneSociale").Text = nome
                                                                fnCampo(m, "codiceFiscale").Text = "RSSMRA80A01H612X"
                                                                ' The sites grid is on the "sedi" tab, which is
                                                                ' selected before writing to it.
                                                                CType(fnCampo(m, "tabAzienda"), TabControl).SelectTab("sedi")
                                                                Dim sedi = CType(fnCampo(m, "aziende_sedi"), DataGridView)
                                                                RecuperoTest.fnScriviRighe(sedi, {"indirizzo", "comune"}, {New Object() {"Via Tolta", "Rovereto"}, New Object() {"Via Roma", "Rovereto"}, New Object() {"Via Verdi", "Rovereto"}})
                                                                ' The first row deleted as a user does: its row header, then the Delete key.
                                                                sedi.ClearSelection()
                                                                sedi.Rows(0).Selected = True
                                                                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sedi, {New KeyEventArgs(Keys.Delete)})
                                                                ' Saved with the two sites left after the Delete.
                                                                m.tlsMenu.Items("bttSalva").PerformClick()
                                                            End Sub)
                     fnMenu(f).btnNuovo.PerformClick()
                     conteggi.Add(fnCampo(f, "lblNAziende").Text)

                     ' Modifica and Duplica act on the current row, so the original is selected
                     ' before each.
                     fnSeleziona(v, fnId())
                     clsAmbiente.fnRispondi(Of frmMAziende)(Sub(m)
                                                                fnCampo(m, "partitaIVA").Text = "01234567890"
                                                                m.tlsMenu.Items("bttSalva").PerformClick()
                                                            End Sub)
                     fnMenu(f).btnModifica.PerformClick()

                     fnSeleziona(v, fnId())
                     ' The copy is saved unchanged.
                     clsAmbiente.fnRispondi(Of frmMAziende)(Sub(m) m.tlsMenu.Items("bttSalva").PerformClick())
                     fnMenu(f).btnDuplica.PerformClick()
                     conteggi.Add(fnCampo(f, "lblNAziende").Text)
                     ' The copy's sites are counted too; it must have both.
                     conteggi.Add(fnValore("select count(*) from aziende_sedi where id_Padre=(select max(id) from aziende where ragioneSociale=@p0)", nome).ToString)

                     fnSeleziona(v, CLng(fnValore("select max(id) from aziende where ragioneSociale=@p0", nome)))
                     ' The confirmation of Elimina is answered Yes.
                     clsAmbiente.fnRispondiNome("MessageBoxForm", Sub(m) m.DialogResult = DialogResult.Yes)
                     fnMenu(f).btnElimina.PerformClick()
                     ' With the copy gone, the count is back to 1.
                     conteggi.Add(fnCampo(f, "lblNAziende").Text)
                     f.Close()

                     ' The site picker, as the edit form of a load opens it: its Nuovo opens the company on sedi.
                     Dim idAzienda = fnId()
                     clsAmbiente.fnRispondi(Of frmVAziende_Sedi)(Sub(s)
                                                                     Dim vs As nsClient.frmModelloVista = s
                                                                     ' The picker is filtered on the company, so it lists
                                                                     ' its 2 sites.
                                                                     nSedi = vs.dgv.fnCount
                                                                     ' The picker's Nuovo opens the company form, whose
                                                                     ' open tab is recorded before the form is closed.
                                                                     clsAmbiente.fnRispondi(Of frmMAziende)(Sub(m)
                                                                                                                schedaSedi = CType(fnCampo(m, "tabAzienda"), TabControl).SelectedTab.Name
                                                                                                                m.Close()
                                                                                                            End Sub)
                                                                     fnMenu(s).btnNuovo.PerformClick()
                                                                     ' fnScegli then picks the current site, whose id
                                                                     ' fnApriFormVista_Ricerca returns.
                                                                     vs.fnScegli()
                                                                 End Sub)
                     idSede = nsClient.modAvvio.app.frm.fnApriFormVista_Ricerca(GetType(frmVAziende_Sedi), idAzienda,
                                 New ns.clsFilter(ns.ndEnum.enFilterType.Equal, "id_Padre", idAzienda), a.frm)
                 End Sub)
        ' Counts in order: at the start, after Nuovo, after Duplica, the copy's sites, after
        ' Elimina.
        Assert.Equal({"0", "1", "2", "2", "1"}, conteggi)
        Dim id = fnId()
        Assert.Equal("01234567890", fnValore("select partitaIVA from aziende where id=@p0", id))
        Assert.Equal(2, CInt(fnValore("select count(*) from aziende_sedi where id_Padre=@p0", id)))
        Assert.Equal(2, CInt(fnValore("select count(*) from aziende_sedi where indirizzo<>'Via Tolta' and comune='Rovereto' and id_Padre=@p0", id)))
        Assert.Equal("sedi", schedaSedi)
        Assert.Equal(2, nSedi)
        Assert.Equal(id, CLng(fnValore("select id_Padre from aziende_sedi where id=@p0", idSede)))
    End Sub

    <Fact>
    Public Sub carico_scarico_nuovo_modifica_duplica_elimina()
        ' A unique form number, which is also the key the rows are found by.
        Dim nFormulario = "CS" & Guid.NewGuid.ToString("N").Substring(0, 8)
        ' A producer written straight into aziende.
        Dim idAzienda = fnRiga("aziende", New Dictionary(Of String, Object) From {{"ragioneSociale", "PRODUTTORE " & nFormulario}})
        Dim titoli As New List(Of String), tipi As New List(Of Object), errore As String = Nothing, messaggi As Integer, copia As Object() = Nothing
        Dim fnId = Function(n As String) CLng(fnValore("select id from formulari where nFormulario=@p0", n))
        a.fnSuUI(Sub()
                     nsClient.modAvvio.l.aziende.fnClear()
                     a.frm.MainMenuStrip.Items("btnCaricoScarico").PerformClick()
                     Dim f = a.frm.MdiChildren.OfType(Of frmVCaricoScarico).Single
                     Dim v As nsClient.frmModelloVista = f
                     ' fnScegli answers the load/unload chooser with the button named.
                     Dim fnScegli = Sub(pulsante As String) clsAmbiente.fnRispondi(Of frmScegliCaricoScarico)(Sub(s) CType(fnCampo(s, "ToolStrip1"), ToolStrip).Items(pulsante).PerformClick())

                     fnScegli("btnCarico")
                     clsAmbiente.fnRispondi(Of frmMCaricoScarico)(Sub(m)
                                                                      titoli.Add(m.Text)
                                                                      ' The record type the form starts with is kept, to
                                                                      ' check that Carico gives 0.
                                                                      tipi.Add(m.s.dati.record("tipoRecord"))
                                                                      fnCampo(m, "nFormulario").Text = nFormulario
                                                                      fnCampo(m, "CER").Text = "990501"
                                                                      fnCampo(m, "descrizioneCer").Text = "prova"
                                                                      ' Stato fisico 2 and the producer are both checked
                                                                      ' again on the copy.
                                                                      CType(fnCampo(m, "statoFisico"), nsControls.ndComboBox).setDataValue(2)
                                                                      CType(fnCampo(m, "id_Aziende__Pro"), nsControls.ndTextBox).setDataValue(idAzienda)
                                                                      fnCampo(m, "quantitaKg").Text = "100"
                                                                      m.tlsMenu.Items("bttSalva").PerformClick()
                                                                  End Sub)
                     fnMenu(f).btnNuovo.PerformClick()

                     ' Annulla opens nothing: the next edit form answered is the unload's.
                     clsAmbiente.fnRispondi(Of frmMCaricoScarico)(Sub(m)
                                                                      titoli.Add(m.Text)
                                                                      tipi.Add(m.s.dati.record("tipoRecord"))
                                                                      ' The form is closed without saving, so only the
                                                                      ' load is in the table.
                                                                      m.tlsMenu.Items("bttChiudi").PerformClick()
                                                                  End Sub)
                     ' At the first Nuovo the chooser is closed and nothing opens. The edit-form
                     ' answer set up above then waits for the second Nuovo, where Scarico is
                     ' chosen.
                     clsAmbiente.fnRispondi(Of frmScegliCaricoScarico)(Sub(s) s.Close())
                     fnMenu(f).btnNuovo.PerformClick()
                     fnScegli("btnScarico")
                     fnMenu(f).btnNuovo.PerformClick()

                     fnSeleziona(v, fnId(nFormulario))
                     clsAmbiente.fnRispondi(Of frmMCaricoScarico)(Sub(m)
                                                                      ' Edited from 100 to 120.
                                                                      fnCampo(m, "quantitaKg").Text = "120"
                                                                      m.tlsMenu.Items("bttSalva").PerformClick()
                                                                  End Sub)
                     fnMenu(f).btnModifica.PerformClick()

                     ' The copy is the whole record: the form number too, which the checks refuse until it is changed.
                     fnSeleziona(v, fnId(nFormulario))
                     clsAmbiente.fnRispondi(Of frmMCaricoScarico)(Sub(m)
                                                                      ' Saving the copy as it came gives the
                                                                      ' duplicate-number error, which is kept for the
                                                                      ' assert.
                                                                      errore = m.fnSalva().lstErrori.First(Function(x) x.campo = "nFormulario").messaggio
                                                                      ' The changed number lets the copy save.
                                                                      fnCampo(m, "nFormulario").Text = nFormulario & "D"
                                                                      m.tlsMenu.Items("bttSalva").PerformClick()
                                                                  End Sub)
                     fnMenu(f).btnDuplica.PerformClick()
                     ' The copy keeps the producer and stato fisico of the original.
                     copia = {fnValore("select id_Aziende__Pro from formulari where nFormulario=@p0", nFormulario & "D"), fnValore("select statoFisico from formulari where nFormulario=@p0", nFormulario & "D")}

                     ' A printed load is kept (its message shown); the unprinted copy goes.
                     fnValore("update formulari set nRegistrazione=1, dataRegistrazione=@p1 where id=@p0", fnId(nFormulario), Now.Date.AddDays(-10))
                     ' The list is refreshed before each selection so that it holds the current
                     ' rows.
                     For Each n In {nFormulario, nFormulario & "D"}
                         f.dgv.fnRefresh()
                         fnSeleziona(v, fnId(n))
                         clsAmbiente.fnRispondiNome("MessageBoxForm", Sub(m)
                                                              messaggi += 1
                                                              ' Only the printed original shows the second box,
                                                              ' answered OK; the copy shows just the confirmation,
                                                              ' so there are 3 boxes in all.
                                                              If n = nFormulario Then clsAmbiente.fnRispondiNome("MessageBoxForm", Sub(m2)
                                                                                                                             messaggi += 1
                                                                                                                             m2.DialogResult = DialogResult.OK
                                                                                                                         End Sub)
                                                              m.DialogResult = DialogResult.Yes
                                                          End Sub)
                         fnMenu(f).btnElimina.PerformClick()
                     Next
                     f.Close()
                 End Sub)
        Assert.Equal({"Operazione di CARICO", "Operazione di SCARICO"}, titoli)
        Assert.Equal({0, 2}, tipi.Select(Function(t) CInt(t)))
        Assert.Equal(120D, CDec(fnValore("select quantitaKg from formulari where nFormulario=@p0", nFormulario)))
        Assert.Equal("è già stato registrato un altro formulario con questo numero", errore)
        Assert.Equal({idAzienda, 2L}, copia.Select(Function(x) CLng(x)))
        Assert.Equal(3, messaggi)
        ' Only the printed original is left; the like pattern would match both numbers.
        Assert.Equal(1, CInt(fnValore("select count(*) from formulari where nFormulario like @p0", nFormulario & "%")))
    End Sub

    <Fact>
    Public Sub giacenza_con_questo_record_per_cer()
        ' A register row dated today with its type, CER, quantity and verified quantity.
        Dim fnFormulario = Function(tipo As Integer, cer As String, kg As Decimal, verificato As Object) fnRiga("formulari", New Dictionary(Of String, Object) From {
            {"tipoRecord", tipo}, {"dataRegistrazione", Now.Date}, {"cer", cer}, {"quantitaKg", kg}, {"quantitaKgVerificato", verificato}})
        fnFormulario(0, "990601", 100, DBNull.Value)
        fnValore("insert into correzioniGiacenze (id, data, cer, quantitaKg) values (@p0, @p1, '990601', 5)", a.RO.fnNewId, Now.Date)
        Dim carico = fnFormulario(0, "990601", 10, 12D)
        Dim scarico = fnFormulario(2, "990601", 30, 28D)
        Dim etichette As New List(Of String)
        a.fnSuUI(Sub()
                     ' The edit form of each record is opened in turn.
                     For Each id In {carico, scarico}
                         clsAmbiente.fnRispondi(Of frmMCaricoScarico)(Sub(m)
                                                                          etichette.Add(fnCampo(m, "lblGiacenza").Text)
                                                                          ' Once moved to a CER with no rows, the label shows
                                                                          ' only the record's own part.
                                                                          fnCampo(m, "CER").Text = "990602"
                                                                          etichette.Add(fnCampo(m, "lblGiacenza").Text)
                                                                          m.Close()
                                                                      End Sub)
                         ' The form is opened by id, and the answer set up above runs on the form
                         ' this call opens.
                         nsClient.modAvvio.app.frm.fnApriFormMod_Modifica("formulari", id, GetType(frmMCaricoScarico))
                     Next
                 End Sub)
        ' 100 + 5 + 12 verified - 28 verified; moved to an empty CER, only the record itself counts.
        Assert.Equal({89D, 12D, 89D, -28D}, etichette.Select(Function(t) Decimal.Parse(t.Replace(" Kg", ""))))
        ' Each label ends in " Kg", which the parse above strips.
        Assert.All(etichette, Sub(t) Assert.EndsWith(" Kg", t))
    End Sub

    ''' <summary>The register rows and a stock correction of the previous year for two CER codes of their own, and a row and a correction of this year.</summary>
    Private Sub fnRigheMud(cerR As String, cerD As String)
        ' The declaration covers the whole previous year: rows other tests left there go first.
        Dim cmd As New SqlClient.SqlCommand("delete from formulari where dataRegistrazione>=@i and dataRegistrazione<@f; delete from formulari_recuperi where dataRegistrazione__R>=@i and dataRegistrazione__R<@f")
        ' The bounds of the previous year, end excluded.
        cmd.Parameters.AddWithValue("@i", New Date(anno, 1, 1))
        cmd.Parameters.AddWithValue("@f", New Date(anno + 1, 1, 1))
        a.db.fnExeScalar(cmd)
        ' The first day of month mese of the previous year.
        Dim fnData = Function(mese As Integer) New Date(anno, mese, 1)
        ' A load with producer details, whose fiscal code is "CF" followed by the producer id.
        Dim fnCarico = Function(mese As Integer, cer As String, idPro As Long, ragSoc As String, kg As Decimal, verificato As Object, statoFisico As Integer, codice As String) fnRiga("formulari", New Dictionary(Of String, Object) From {
            {"tipoRecord", 0}, {"dataRegistrazione", fnData(mese)}, {"cer", cer}, {"quantitaKg", kg}, {"quantitaKgVerificato", verificato},
            {"statoFisico", statoFisico}, {"codAttivitaDest", codice}, {"id_Aziende__Pro", idPro}, {"proRagioneSociale", ragSoc},
            {"proCodiceFiscale", "CF" & idPro}, {"proIstatProvincia", "022"}, {"proIstatComune", "161"}, {"proIndirizzo", "Via " & ragSoc},
            {"proNCivico", "1"}, {"proCAP", "38068"}})
        ' March: 100 kg unverified from producer 9001, R13, state 2. The recovery below hangs from
        ' this load.
        Dim primo = fnCarico(3, cerR, 9001, "Primo", 100, DBNull.Value, 2, "R13")
        ' The same producer under a new name: 50 kg verified as 48, R3.
        fnCarico(4, cerR, 9001, "Primo nuovo nome", 50, 48D, 2, "R3")
        ' Another producer: 30 kg, state 4.
        fnCarico(5, cerR, 9002, "Secondo", 30, DBNull.Value, 4, "R13")
        ' The June unload of 70 kg to 9003.
        fnRiga("formulari", New Dictionary(Of String, Object) From {{"tipoRecord", 2}, {"dataRegistrazione", fnData(6)}, {"cer", cerR}, {"quantitaKg", 70D},
            {"statoFisico", 2}, {"id_Aziende__Des", 9003}, {"desRagioneSociale", "Destinatario"}, {"desCodiceFiscale", "CF9003"}, {"desIstatProvincia", "022"},
            {"desIstatComune", "222"}, {"desIndirizzo", "Via del Garda"}, {"desNCivico", "2"}, {"desCAP", "38060"}})
        ' The July recovery of 20 kg under the first load.
        fnRiga("formulari_recuperi", New Dictionary(Of String, Object) From {{"id_Padre", primo}, {"cer__R", cerR}, {"dataRegistrazione__R", fnData(7)}, {"quantitaKg__R", 20D}})
        ' The only row of cerD: a D15 load of 40 kg.
        fnCarico(8, cerD, 9002, "Secondo", 40, DBNull.Value, 1, "D15")
        ' This year's load of 999, like the correction of 500 below, must be left out of the
        ' previous year's declaration.
        fnRiga("formulari", New Dictionary(Of String, Object) From {{"tipoRecord", 0}, {"dataRegistrazione", New Date(anno + 1, 1, 1)}, {"cer", cerR}, {"quantitaKg", 999D}})
        ' A correction of -8 in September of the previous year.
        fnRiga("correzioniGiacenze", New Dictionary(Of String, Object) From {{"data", fnData(9)}, {"cer", cerR}, {"quantitaKg", -8D}})
        fnRiga("correzioniGiacenze", New Dictionary(Of String, Object) From {{"data", New Date(anno + 1, 1, 1)}, {"cer", cerR}, {"quantitaKg", 500D}})
    End Sub

    ''' <summary>The values of the fields of a MUD record as text, quantities without trailing zeros.</summary>
    Private Shared Function fnV(r As Dichiarazioni.Dichiarazioni.Record, ParamArray campi() As String) As String()
        ' Decimals are written in the invariant culture with at most 3 decimals and no trailing
        ' zeros, so 48.000 gives "48". Other values go through CStr.
        Return campi.Select(Function(c) If(TypeOf r(c).Valore Is Decimal, CDec(r(c).Valore).ToString("0.###", Globalization.CultureInfo.InvariantCulture), CStr(r(c).Valore))).ToArray
    End Function

    <Fact>
    Public Sub mud_record_delle_righe_dell_anno_precedente()
        fnRigheMud("990701", "990702")
        Dim dv As DataRow = Nothing
        ' The company row the declaration is built from, read for comparison.
        a.fnSuUI(Sub() dv = nsClient.modAvvio.db.fnExeDR("select * from defaultValue"))
        Dim d = modMUD.fnDichiarazione(anno)
        Dim righe = d.Stringa.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Records are read by index from 1, one per line of the text.
        Dim rec = Enumerable.Range(1, righe.Length).Select(Function(i) d(i)).ToList
        Dim fnTipo = Function(tipo As String) rec.Where(Function(r) r("TipoRecord").Valore = tipo).ToList
        Dim fnDelCer = Function(tipo As String, cer As String) fnTipo(tipo).Where(Function(r) r("CodiceRifiuto").Valore = cer).ToList

        Dim xx = rec(0)
        Assert.Equal("XX", xx("TipoRecord").Valore)
        Assert.Equal({CStr(dv("codiceFiscale")), CStr(dv("ragioneSociale")).ToUpper, CStr(dv("slIndirizzo")).ToUpper, CStr(dv("slNCivico")), CStr(dv("slCAP")),
                      CStr(dv("slComune")).ToUpper, CStr(dv("slProvincia")), CStr(dv("slPrefTel")), CStr(dv("slTel"))},
                     fnV(xx, "codiceFiscale", "RagioneSociale", "Via", "Civico", "CAP", "Citta", "SiglaProvincia", "PrefissoTelefonico", "NumeroTelefonico"))
        ' nTotRecord counts every line except XX's own; BC and MA are 0.
        Assert.Equal({"1", CStr(righe.Length - 1), "1", "1", CStr(fnTipo("BA").Count), CStr(fnTipo("BB").Count), "0", CStr(fnTipo("BD").Count), CStr(fnTipo("BE").Count), "0"},
                     fnV(xx, "TipoFile", "nTotRecord", "nRecordAA", "nRecordAB", "nRecordBA", "nRecordBB", "nRecordBC", "nRecordBD", "nRecordBE", "nRecordMA"))
        Dim aa = rec(1)
        ' The UL code and the replaced date are empty, and the compilation date is today.
        Assert.Equal({CStr(anno), CStr(dv("codiceFiscale")), "", CStr(dv("ulIstatAttivita")), CStr(CInt(dv("ulRea"))), CStr(dv("ulNAddetti")), CInt(dv("ulIstatComune")).ToString,
                      CStr(dv("ulIndirizzo")).ToUpper, CStr(dv("slCAP")), CStr(dv("slTel")), CStr(dv("rapLegCognome")).ToUpper, Now.ToString("yyyyMMdd"), CStr(dv("ulMesiAttivita")), "0", ""},
                     fnV(aa, "AnnoRiferimento", "CodiceFiscaleIdentificativo", "CodiceIdentificazioneUL", "codiceIstat", "nREA", "TotaleAddetti", "IstatComuneUL",
                         "ViaUL", "CAPSL", "NumeroTelefonicoSL", "CognomeLR", "DataCompilazione", "MesiAttivita", "AnnullaSostituisce", "DataSostituita"))
        ' AB's nRIF equals the number of BA records.
        Assert.Equal({"AB", CStr(fnTipo("BA").Count), "0"}, fnV(rec(2), "TipoRecord", "nRIF", "nINT"))

        ' Loads 100 + 48 verified + 30, the recovery's 20 produced here, the unload's 70; states 2 and 4.
        Dim ba = fnDelCer("BA", "990701").Single
        Assert.Equal({"0", "1", "0", "1", "20", "178", "2", "70", "1", "0", "1"},
                     fnV(ba, "sfSolidoPol", "sfSolidoNonPol", "sfFangosoPal", "sfLiquido", "RifiutoProdottoUL", "RifiutoRicevutoTerzi", "nRT", "RifiutoConsegnatoTerzi", "nDR", "RifiutoProdottoFuoriUL", "UnitaMisura2"))
        ' One BB per counterpart: producer 9001's two loads add up to 148 under the name of the
        ' later one.
        Assert.Equal({"RT|1|CF9001|PRIMO NUOVO NOME|148", "RT|2|CF9002|SECONDO|30", "DR|1|CF9003|DESTINATARIO|70"},
                     fnDelCer("BB", "990701").Select(Function(r) String.Join("|", fnV(r, "TipoAllegato", "nAllegato", "CodiceFiscale", "RagioneSociale", "Quantita"))))
        ' Each BB points to its BA through the scheda number.
        Assert.All(fnDelCer("BB", "990701"), Sub(r) Assert.Equal(ba("nSchedaRif").Valore, r("nSchedaRIF").Valore))
        ' Stock on the year's last day: 100 + 48 + 30 + 20 recovered - 70 - 8 corrected; this year's rows left out.
        Dim be = fnDelCer("BE", "990701").Single
        ' R3 holds the verified load, and R13 the other two loads (100 + 30).
        Assert.Equal({"48", "130", "0", "1", "1", "120", "1"}, fnV(be, "R3", "R13", "R1", "R1UnitaMisura", "R13UnitaMisura", "giacenza", "giacenzaUnitaMisura"))
        Assert.Empty(fnDelCer("BD", "990701"))
        ' The D15 load gives a BD record with 40 and no BE, while cerR's loads give a BE and no
        ' BD.
        Assert.Equal("40", fnV(fnDelCer("BD", "990702").Single, "D15")(0))
        Assert.Empty(fnDelCer("BE", "990702"))
    End Sub

    <Fact>
    Public Sub crea_file_mud_scrive_il_file_scelto()
        ' A unique name in the temp folder.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString("N") & ".txt")
        a.fnSuUI(Sub()
                     ' Mono's save dialog, answered as a user: the name typed in "File name:", then Save.
                     clsAmbiente.fnRispondiNome("DialogForm", Sub(s)
                                                      Dim etichetta = s.Controls.OfType(Of Label).First(Function(l) l.Text = "File name:")
                                                      ' The name box is the ComboBox on the same row as
                                                      ' its label.
                                                      s.Controls.OfType(Of ComboBox).First(Function(c) c.Top = etichetta.Top).Text = file
                                                      s.AcceptButton.PerformClick()
                                                  End Sub)
                     ' Crea file MUD under Amministrazione; the answer above acts on the dialog it
                     ' opens.
                     CType(a.frm.MainMenuStrip.Items("mnuAmministrazione"), ToolStripMenuItem).DropDownItems("btnCreaFileMud").PerformClick()
                 End Sub)
        ' The file is read, then deleted before the asserts, so a failed assert leaves no file
        ' behind.
        Dim righe = IO.File.ReadAllLines(file)
        IO.File.Delete(file)
        Assert.StartsWith("XX;", righe(0))
        ' The file covers the previous year.
        Assert.StartsWith("AA;" & anno & ";", righe(1))
        Assert.StartsWith("AB;" & anno & ";", righe(2))
    End Sub
End Class
