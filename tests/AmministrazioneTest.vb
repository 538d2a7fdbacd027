Imports Xunit
Imports System.Windows.Forms
Imports System.Reflection

''' <summary>Users, company data, stock, corrections, cancelling the register print, import and about, run from frmAvvio's menus.</summary>
<Collection("ambiente")>
Public Class AmministrazioneTest
    ''' <summary>
    ''' The environment shared by every class in the "ambiente" collection, received through the
    ''' constructor. xUnit runs the tests of one collection one after another, so the menus, forms
    ''' and rows these tests touch are not used by another test at the same time.
    ''' </summary>
    Private ReadOnly a As clsAmbiente

    Public Sub New(a As clsAmbiente)
        Me.a = a
    End Sub

    ''' <summary>Clicks the item nome of frmAvvio's menu, at the top or under Amministrazione.</summary>
    Private Sub fnMenu(nome As String)
        ' A name that is neither at the top nor under Amministrazione makes fnVoce return Nothing,
        ' and this call then throws NullReferenceException.
        fnVoce(nome).PerformClick()
    End Sub

    Private Function fnVoce(nome As String) As ToolStripItem
        ' If takes the top-level item when the collection finds one, and only otherwise looks in
        ' the dropdown of mnuAmministrazione. A name present in both places therefore resolves to
        ' the top-level item, and the dropdown lookup and its cast run only on a miss.
        Return If(a.frm.MainMenuStrip.Items(nome), CType(a.frm.MainMenuStrip.Items("mnuAmministrazione"), ToolStripMenuItem).DropDownItems(nome))
    End Function

    Private Function fnVista(Of T As Form)() As T
        ' First throws InvalidOperationException when no MDI child of type T is open, and with
        ' several open it takes the first in MdiChildren order. For that reason the tests close
        ' the lists they open before they end.
        Return a.frm.MdiChildren.OfType(Of T).First
    End Function

    Private Shared Function fnCampo(f As Form, nome As String) As nsControls.ndTextBox
        ' Find with searchAllChildren True also looks inside panels and tabs. A missing name
        ' throws IndexOutOfRangeException at (0), and a control of another type makes CType throw
        ' InvalidCastException.
        Return CType(f.Controls.Find(nome, True)(0), nsControls.ndTextBox)
    End Function

    Private Shared Sub fnClickMnu(f As Form, nome As String)
        ' The view's toolbar is the ToolStrip named "mnu", and its item is picked by name, so an
        ' unknown name fails with NullReferenceException.
        CType(f.Controls.Find("mnu", True)(0), ToolStrip).Items(nome).PerformClick()
    End Sub

    ''' <summary>Makes the row of the list f with id the current one.</summary>
    Private Shared Sub fnSeleziona(f As nsClient.frmModelloVista, id As Long, colonna As String)
        ' The row is found by the value of its "id" cell, and First throws when the grid has not
        ' loaded that row. colonna has to be a visible column, because the grid refuses an
        ' invisible cell as its current cell.
        f.dgv.dgv.CurrentCell = f.dgv.dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CLng(r.Cells("id").Value) = id).Cells(colonna)
    End Sub

    ''' <summary>Answers the next message boxes (app.msgBox and VB's MsgBox), in turn, with risposte; their texts go to testi.</summary>
    Private Shared Sub fnRispondiMsg(testi As List(Of String), ParamArray risposte() As DialogResult)
        ' The box form is a non-public type nested in MessageBox, reached by reflection. Its text
        ' is read below from the non-public field msgbox_text, so both names have to exist in the
        ' WinForms library the tests run on.
        Dim tipo = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic)
        ' Answers are given in the order passed. ultima keeps the box answered last, so a box
        ' still visible while it closes is not answered a second time on the next tick.
        Dim coda As New Queue(Of DialogResult)(risposte), ultima As Form = Nothing
        ' A WinForms Timer ticks on the UI thread through its message loop. The modal box keeps
        ' that loop running, so the timer fires while the click that showed the box is still
        ' blocked. It polls every 100 ms.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' Only visible boxes of that type count, and the one answered
                                   ' last is skipped.
                                   Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) tipo.IsInstanceOfType(x) AndAlso x.Visible AndAlso x IsNot ultima)
                                   ' No new box yet: try again at the next tick.
                                   If f Is Nothing Then Exit Sub
                                   ultima = f
                                   ' With testi Nothing the texts are not kept; otherwise they are
                                   ' appended in the order the boxes appeared, which is the order
                                   ' the tests compare them in.
                                   testi?.Add(CStr(tipo.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                   ' Setting DialogResult on a form shown modally closes it and
                                   ' makes its ShowDialog return that value, so the code that
                                   ' showed the box receives this answer.
                                   f.DialogResult = coda.Dequeue
                                   ' The timer stops once the last answer is given, and a later
                                   ' box stays open unless a new call answers it. An unused answer
                                   ' keeps the timer polling and goes to whatever box appears
                                   ' next. A call with no answers makes Dequeue throw on the first
                                   ' box found.
                                   If coda.Count = 0 Then timer.Dispose()
                               End Sub
        ' The timer is started before the click that shows the box, since that click returns only
        ' once the box is answered; this is why the tests call this helper just before
        ' PerformClick.
        timer.Start()
    End Sub

    Private Function fnValore(sql As String, ParamArray valori() As Object) As Object
        Dim cmd As New SqlClient.SqlCommand(sql)
        For i = 0 To valori.Length - 1
            ' SqlClient treats a parameter whose value is Nothing as not supplied, so Nothing is
            ' turned into DBNull.Value. This is how the Optional Nothing arguments of fnRiga and
            ' fnRecupero become NULL columns.
            cmd.Parameters.AddWithValue("@p" & i, If(valori(i), DBNull.Value))
        Next
        Return a.db.fnExeScalar(cmd)
    End Function

    ''' <summary>A register row entered by SQL; returns its id.</summary>
    Private Function fnRiga(tipoRecord As Integer, cer As String, data As Date, kg As Decimal, Optional verificato As Object = Nothing, Optional nReg As Object = Nothing, Optional scaricato As Boolean = False) As Long
        ' The id from fnNewId is written explicitly and returned, so a test can point later rows
        ' (a recovery, a reference) at it or exclude it.
        Dim id = a.RO.fnNewId
        ' In these tests tipoRecord 0 is a load and 2 an unload. verificato and nReg left as
        ' Nothing become NULL, scaricato False is stored as 0, and stringaCarico is always 'S'.
        ' When present, quantitaKgVerificato is what the stock figures below count: a load of 100
        ' verified as 98 counts as 98.
        fnValore("insert into formulari (id, tipoRecord, cer, dataRegistrazione, quantitaKg, quantitaKgVerificato, nRegistrazione, scaricatoCompletamente, stringaCarico) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, 'S')",
                 id, tipoRecord, cer, data, kg, verificato, nReg, scaricato)
        Return id
    End Function

    Private Function fnRecupero(idPadre As Long, cer As String, data As Date, kg As Decimal, Optional nReg As Object = Nothing) As Long
        Dim id = a.RO.fnNewId
        ' The recovery hangs from the load idPadre through id_Padre and starts as not fully
        ' discharged. nReg Nothing leaves nRegistrazione__R NULL.
        fnValore("insert into formulari_recuperi (id, id_Padre, cer__R, dataRegistrazione__R, quantitaKg__R, nRegistrazione__R, scaricatoCompletamente) values (@p0, @p1, @p2, @p3, @p4, @p5, 0)", id, idPadre, cer, data, kg, nReg)
        Return id
    End Function

    Private Function fnGiacenzaMostrata(cer As String) As Decimal
        ' This needs the stock list open. cer goes straight into the DataTable filter text, so it
        ' must hold no quote, and a CER without a row makes (0) throw IndexOutOfRangeException.
        Return CDec(fnVista(Of nsEcoSystem.frmVGiacenze).dgv.ndDt.Select("cer='" & cer & "'")(0)("tot"))
    End Function

    ''' <summary>Writes the defaultValue row back as it was read in salvata.</summary>
    Private Sub fnRipristinaDefaultValue(salvata As DataTable)
        ' Column names come from the saved table in their order, and parameters are numbered by
        ' position. For columns (codiceFiscale, ragioneSociale) the SQL is "insert into
        ' defaultValue (codiceFiscale,ragioneSociale) values (@p0,@p1)", with the values of the
        ' first saved row.
        Dim colonne = salvata.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray
        ' The table is emptied first so that exactly one row is left. salvata must have a row, or
        ' Rows(0) throws.
        a.db.fnExeNonQuery("delete from defaultValue")
        fnValore("insert into defaultValue (" & String.Join(",", colonne) & ") values (" & String.Join(",", colonne.Select(Function(c, i) "@p" & i)) & ")",
                 colonne.Select(Function(c) salvata.Rows(0)(c)).ToArray)
    End Sub

    ''' <summary>Removes the register rows of cer: rows printed today would refuse other tests' saves of earlier days.</summary>
    Private Sub fnTogliStampati(cer As String)
        ' Recoveries of the CER are deleted before the register rows they hang from.
        fnValore("delete from formulari_recuperi where cer__R=@p0", cer)
        fnValore("delete from formulari where cer=@p0", cer)
    End Sub

    <Fact>
    Public Sub utenti_nuovo_modifica_elimina()
        ' The name is both typed into the form and used as the key of the lookups below.
        Dim nomeNuovo = "utente7"
        a.fnSuUI(Sub()
                     fnMenu("btnUsers")
                     Dim f = fnVista(Of nsEcoSystem.frmVUsers)()
                     ' The answer to the edit form is set up before the click that opens it; it
                     ' fills username and password and saves.
                     clsAmbiente.fnRispondi(Of nsEcoSystem.frmMUsers)(Sub(m)
                                                                          fnCampo(m, "username").Text = nomeNuovo
                                                                          fnCampo(m, "password").Text = "p1"
                                                                          m.tlsMenu.Items("bttSalva").PerformClick()
                                                                      End Sub)
                     fnClickMnu(f, "btnNuovo")
                     ' CLng throws here if the save did not write the row.
                     Dim id = CLng(fnValore("select id from _users where username=@p0", nomeNuovo))
                     ' Besides the table, nsClient.l.utenti must hold exactly one user with that
                     ' name.
                     Assert.Single(nsClient.l.utenti.fnFind("username", nomeNuovo, Nothing))

                     ' Modifica acts on the current row, so the new user is made current first.
                     fnSeleziona(f, id, "username")
                     clsAmbiente.fnRispondi(Of nsEcoSystem.frmMUsers)(Sub(m)
                                                                          fnCampo(m, "password").Text = "p2"
                                                                          m.tlsMenu.Items("bttSalva").PerformClick()
                                                                      End Sub)
                     fnClickMnu(f, "btnModifica")
                     ' The test expects the column to hold the password exactly as typed.
                     Assert.Equal("p2", fnValore("select password from _users where id=@p0", id))

                     fnSeleziona(f, id, "username")
                     ' Elimina asks for confirmation, so the Yes is queued before the click.
                     fnRispondiMsg(Nothing, DialogResult.Yes)
                     fnClickMnu(f, "btnElimina")
                     Assert.Null(fnValore("select id from _users where id=@p0", id))
                     ' The user has to be gone from the table and from nsClient.l.utenti alike.
                     Assert.Empty(nsClient.l.utenti.fnFind("username", nomeNuovo, Nothing))
                     f.Close()
                 End Sub)
    End Sub

    <Fact>
    Public Sub utenti_prg_nascosto_a_chi_non_e_prg()
        ' Each call opens the user list, reads the usernames of its table and closes it, so a
        ' second call sees a fresh load under the current user.
        Dim utenti = Function()
                         fnMenu("btnUsers")
                         Dim f = fnVista(Of nsEcoSystem.frmVUsers)()
                         Dim nomi = f.dgv.ndDt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("username"))).ToList
                         f.Close()
                         Return nomi
                     End Function
        a.fnSuUI(Sub()
                     ' Under the starting user, prg is listed.
                     Assert.Contains("prg", utenti())
                     ' With user id 1 loaded, the list must show admin and hide prg.
                     nsClient.app.user.id = 1
                     nsClient.app.user.ndCaricaDr()
                     Try
                         Dim nomi = utenti()
                         Assert.Contains("admin", nomi)
                         Assert.DoesNotContain("prg", nomi)
                     Finally
                         ' Finally reloads user id 2, taken as the starting user, so a failed
                         ' assert does not leave the rest of the collection running as user 1.
                         nsClient.app.user.id = 2
                         nsClient.app.user.ndCaricaDr()
                     End Try
                 End Sub)
    End Sub

    <Fact>
    Public Sub dati_azienda_ogni_campo_si_salva_e_il_cap_si_sceglie_dai_comuni()
        ' A copy of the company row, written back in Finally whatever the asserts find.
        Dim salvata = a.db.fnExeDT("select * from defaultValue")
        ' scegli answers the comuni picker by making row idComune current and choosing it. It then
        ' clicks the first Button inside the text box campo, which is the one that opens the
        ' picker.
        Dim scegli = Sub(m As Form, campo As String, idComune As Long)
                         clsAmbiente.fnRispondi(Of nsEcoSystem.frmVComuni)(Sub(p)
                                                                               fnSeleziona(p, idComune, "comune")
                                                                               p.fnScegli()
                                                                           End Sub)
                         fnCampo(m, campo).Controls.OfType(Of Button).First.PerformClick()
                     End Sub
        ' These are the parts the picker fills, under both prefixes sl and ul. Substring(2) strips
        ' the prefix, so slCAP and ulComune are left out of testi, while a column such as
        ' ragioneSociale stays.
        Dim scelti = {"CAP", "Comune", "Provincia", "IstatComune", "IstatProvincia", "Indirizzo"}
        ' Every other text column of defaultValue gets "v" plus the length of its name. For
        ' example, ragioneSociale (14 letters) gets "v14", so a value saved into the wrong column
        ' shows up in the asserts.
        Dim testi = salvata.Columns.Cast(Of DataColumn).Where(Function(c) c.DataType Is GetType(String) AndAlso Not scelti.Contains(c.ColumnName.Substring(2))).Select(Function(c) c.ColumnName).ToList
        ' Read inside the answer and checked outside, after the form is gone.
        Dim salvato As Boolean
        Try
            a.fnSuUI(Sub()
                         clsAmbiente.fnRispondi(Of nsEcoSystem.frmMDefaultValue)(Sub(m)
                                                                                     ' Comune 201 fills the sl fields and 204 the ul
                                                                                     ' fields, with the six values each that the asserts
                                                                                     ' below expect, Indirizzo included.
                                                                                     scegli(m, "slCAP", 201)
                                                                                     scegli(m, "ulCAP", 204)
                                                                                     For Each c In testi
                                                                                         fnCampo(m, c).Text = "v" & c.Length
                                                                                     Next
                                                                                     ' Date and number fields are set through
                                                                                     ' setDataValue, not through Text.
                                                                                     fnCampo(m, "autAlboData").setDataValue(New Date(2020, 2, 1))
                                                                                     fnCampo(m, "ulNAddetti").setDataValue(9)
                                                                                     fnCampo(m, "ulMesiAttivita").setDataValue(11)
                                                                                     ' fnSalva is called directly so its result can be
                                                                                     ' read.
                                                                                     salvato = m.fnSalva().ok
                                                                                 End Sub)
                         ' The click comes last, because the answer registered above acts on the
                         ' form this click opens.
                         fnMenu("btnDatiAzienda")
                     End Sub)
            Assert.True(salvato)
            Dim r = a.db.fnExeDR("select * from defaultValue")
            For Each c In testi
                Assert.Equal("v" & c.Length, r(c))
            Next
            ' One expected value per element of scelti, read from the sl columns in the same
            ' order.
            Assert.Equal({"38068", "Rovereto", "TN", "161", "022", "Marco"}, scelti.Select(Function(c) CStr(r("sl" & c))))
            Assert.Equal({"38060", "Villa Lagarina", "TN", "222", "022", "Pedersano"}, scelti.Select(Function(c) CStr(r("ul" & c))))
            Assert.Equal(New Date(2020, 2, 1), r("autAlboData"))
            Assert.Equal({9, 11}, {CInt(r("ulNAddetti")), CInt(r("ulMesiAttivita"))})
        Finally
            fnRipristinaDefaultValue(salvata)
        End Try
    End Sub

    <Fact>
    Public Sub dati_azienda_scelta_del_cap_chiusa_non_cambia_nulla()
        ' Both arrays are filled inside the answer and compared after the menu call returns.
        Dim prima As String() = Nothing, dopo As String() = Nothing
        Dim campi = {"slCAP", "slComune", "slProvincia", "slIstatComune", "slIstatProvincia", "slIndirizzo"}
        a.fnSuUI(Sub()
                     clsAmbiente.fnRispondi(Of nsEcoSystem.frmMDefaultValue)(Sub(m)
                                                                                 prima = campi.Select(Function(c) fnCampo(m, c).Text).ToArray
                                                                                 ' The picker is set to be closed without a choice
                                                                                 ' before its button is clicked.
                                                                                 clsAmbiente.fnRispondi(Of nsEcoSystem.frmVComuni)(Sub(p) p.Close())
                                                                                 fnCampo(m, "slCAP").Controls.OfType(Of Button).First.PerformClick()
                                                                                 dopo = campi.Select(Function(c) fnCampo(m, c).Text).ToArray
                                                                                 m.Close()
                                                                             End Sub)
                     fnMenu("btnDatiAzienda")
                 End Sub)
        Assert.Equal(prima, dopo)
        ' The comparison alone would pass on empty fields, so the stored starting slCAP is checked
        ' too.
        Assert.Equal("38068", prima(0))
    End Sub

    <Fact>
    Public Sub giacenze_per_cer_e_aggiorna_rinfresca_ogni_lista()
        ' G7 worked through: load 100 verified as 98, unload 30, recovery 10 under the load,
        ' correction -5. That gives 98 - 30 + 10 - 5 = 73, as the list shows.
        Dim carico = fnRiga(0, "G7", Now.Date, 100, 98D)
        fnRiga(2, "G7", Now.Date, 30)
        fnRecupero(carico, "G7", Now.Date, 10)
        fnValore("insert into correzioniGiacenze (id, data, cer, quantitaKg) values (@p0, @p1, 'G7', -5)", a.RO.fnNewId, Now.Date)
        a.fnSuUI(Sub()
                     fnMenu("btnGiacenze")
                     fnMenu("btnCarichi")
                     Dim g = fnVista(Of nsEcoSystem.frmVGiacenze)(), c = fnVista(Of nsEcoSystem.frmVCarichi)()
                     Assert.Equal(73D, fnGiacenzaMostrata("G7"))
                     ' The count label of the stock list has to match its grid's row count.
                     Assert.Equal(g.dgv.fnCount.ToString, g.Controls.Find("lblNOperazioni", True)(0).Text)

                     ' A new load of 7 is written straight to the table, and only Aggiorna brings
                     ' it on screen.
                     fnRiga(0, "G7", Now.Date, 7)
                     ' One Aggiorna on the stock list is enough. The stock goes to 80, and the
                     ' loads list, which was not refreshed itself, shows 98 + 10 + 7 = 115 for G7:
                     ' the verified load, the recovery and the new load.
                     CType(g.Controls.Find("mnu", True)(0), ToolStrip).Items("btnAggiorna").PerformClick()
                     Assert.Equal(80D, fnGiacenzaMostrata("G7"))
                     Assert.Equal(115D, CDec(c.dgv.ndDt.Select("cer='G7'")(0)("totale")))
                     g.Close()
                     c.Close()
                 End Sub)
    End Sub

    <Fact>
    Public Sub ndGiacenza_esclude_gli_id_dati_e_senza_movimenti_vale_le_correzioni()
        Dim carico = fnRiga(0, "G8", Now.Date, 50)
        Dim scarico = fnRiga(2, "G8", Now.Date, 20, 18D)
        ' Load 50 and unload 20 verified as 18: 50 - 18 = 32.
        Assert.Equal(32D, nsEcoSystem.modFunzioni.ndGiacenza("G8"))
        ' Leaving out the unload's id gives the load alone, 50. A list of ids leaves out each of
        ' them, giving 0.
        Assert.Equal(50D, nsEcoSystem.modFunzioni.ndGiacenza("G8", scarico))
        Assert.Equal(0D, nsEcoSystem.modFunzioni.ndGiacenza("G8", New List(Of Long) From {carico, scarico}))
        fnValore("insert into correzioniGiacenze (id, data, cer, quantitaKg) values (@p0, @p1, 'G9', 4)", a.RO.fnNewId, Now.Date)
        ' A CER with no register rows is worth its corrections alone: 4.
        Assert.Equal(4D, nsEcoSystem.modFunzioni.ndGiacenza("G9"))
    End Sub

    <Fact>
    Public Sub totale_carichi_tra_le_date_e_per_anno()
        ' The previous year, so one load falls on its last day and another on the first day of the
        ' current year.
        Dim anno = Now.Year - 1
        fnRiga(0, "C7", New Date(anno, 12, 31), 40, 38D)
        fnRiga(0, "C7", New Date(anno + 1, 1, 1), 100)
        fnRiga(2, "C7", New Date(anno, 6, 1), 25)
        a.fnSuUI(Sub()
                     fnMenu("btnCarichi")
                     Dim f = fnVista(Of nsEcoSystem.frmVCarichi)()
                     Dim totale = Function() CDec(f.dgv.ndDt.Select("cer='C7'")(0)("totale"))
                     ' Without a year filter the unload of 25 is left out and the first load
                     ' counts at its verified 38: 38 + 100 = 138.
                     Assert.Equal(138D, totale())
                     ' The year filter's first child is its ComboBox, selected with the Integer
                     ' anno. That keeps the load of 31 December (38) and drops the one of 1
                     ' January.
                     CType(f.Controls.Find("fltAnno", True)(0).Controls(0), ComboBox).SelectedItem = anno
                     Assert.Equal(38D, totale())
                     ' The count label follows the filtered grid.
                     Assert.Equal(f.dgv.fnCount.ToString, f.Controls.Find("lblNOperazioni", True)(0).Text)
                     f.Close()
                 End Sub)
    End Sub

    <Fact>
    Public Sub correzione_giacenze_nuova_modifica_elimina()
        ' K7 starts at 20 from this load.
        fnRiga(0, "K7", Now.Date, 20)
        a.fnSuUI(Sub()
                     fnMenu("btnGiacenze")
                     fnMenu("btnCorrezioneGiacenze")
                     Dim f = fnVista(Of nsEcoSystem.frmVCorrezioniGiacenze)()
                     ' correggi answers the correction edit form with today, K7 and kg, then
                     ' saves.
                     Dim correggi = Sub(kg As Integer)
                                        clsAmbiente.fnRispondi(Of nsEcoSystem.frmMCorrezioniGiacenze)(Sub(m)
                                                                                                         fnCampo(m, "data").setDataValue(Now.Date)
                                                                                                         fnCampo(m, "cer").Text = "K7"
                                                                                                         fnCampo(m, "quantitaKg").setDataValue(kg)
                                                                                                         m.tlsMenu.Items("bttSalva").PerformClick()
                                                                                                     End Sub)
                                    End Sub
                     correggi(12)
                     fnClickMnu(f, "btnNuovo")
                     ' The id is read by CER alone, so only one K7 correction may exist when this
                     ' runs.
                     Dim id = CLng(a.db.fnExeScalar("select id from correzioniGiacenze where cer='K7'"))
                     ' The correction of 12 is added: 20 + 12 = 32.
                     Assert.Equal(32D, nsEcoSystem.modFunzioni.ndGiacenza("K7"))

                     fnSeleziona(f, id, "cer")
                     correggi(-4)
                     fnClickMnu(f, "btnModifica")
                     ' The edit replaces the 12 with -4 rather than adding to it: 20 - 4 = 16.
                     Assert.Equal(16D, nsEcoSystem.modFunzioni.ndGiacenza("K7"))
                     ' The stock list opened at the start shows the change only after its
                     ' Aggiorna.
                     fnClickMnu(fnVista(Of nsEcoSystem.frmVGiacenze)(), "btnAggiorna")
                     Assert.Equal(16D, fnGiacenzaMostrata("K7"))

                     fnSeleziona(f, id, "cer")
                     fnRispondiMsg(Nothing, DialogResult.Yes)
                     fnClickMnu(f, "btnElimina")
                     ' Deleting the correction leaves the load alone: 20.
                     Assert.Equal(20D, nsEcoSystem.modFunzioni.ndGiacenza("K7"))
                     f.Close()
                     fnVista(Of nsEcoSystem.frmVGiacenze)().Close()
                 End Sub)
    End Sub

    <Fact>
    Public Sub annulla_stampa_dal_numero_dato_in_una_transazione()
        Dim oggi = Now.Date
        ' Two loads and an unload printed as 700001 to 700003, plus a recovery printed as 700004.
        ' Both loads are marked fully discharged, and a reference ties 10 kg of the first load to
        ' the unload.
        Dim l1 = fnRiga(0, "A7", oggi, 10, nReg:=700001, scaricato:=True)
        Dim l2 = fnRiga(0, "A7", oggi, 10, nReg:=700002, scaricato:=True)
        Dim s = fnRiga(2, "A7", oggi, 10, nReg:=700003)
        Dim r = fnRecupero(l1, "A7", oggi, 3, 700004)
        fnValore("insert into riferimentiCarichi (id, id_formulari__C, id_Formulari__S, quantitaKg) values (@p0, @p1, @p2, 10)", a.RO.fnNewId, l1, s)
        Dim annoOfferto As String = Nothing, dlg As Form = Nothing
        Try
            a.fnSuUI(Sub()
                         fnMenu("btnCaricoScarico")
                         clsAmbiente.fnRispondi(Of nsEcoSystem.frmAnnullaStampaRegCS)(Sub(f)
                                                                                          dlg = f
                                                                                          annoOfferto = fnCampo(f, "anno").Text
                                                                                          ' Cancelling starts at 700002, so the first load
                                                                                          ' keeps its number.
                                                                                          fnCampo(f, "daN").Text = "700002"
                                                                                          ' The confirmation is answered Yes before the button
                                                                                          ' is clicked.
                                                                                          fnRispondiMsg(Nothing, DialogResult.Yes)
                                                                                          CType(f.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items("btnAnnullaStampa").PerformClick()
                                                                                      End Sub)
                         fnMenu("btnAnnullaStampaRegistro")
                         ' A form shown with ShowDialog is not disposed on closing, so the test
                         ' disposes it once the menu call has returned.
                         dlg.Dispose()
                     End Sub)
            ' The dialog offers the current year.
            Assert.Equal(oggi.Year.ToString, annoOfferto)
            Dim riga = Function(id As Long)
                           Dim cmd As New SqlClient.SqlCommand("select nRegistrazione, scaricatoCompletamente, stringaCarico from formulari where id=@p0")
                           cmd.Parameters.AddWithValue("@p0", id)
                           Return a.db.fnExeDT(cmd).Rows(0)
                       End Function
            ' The first load keeps 700001 but is no longer fully discharged, and the reference
            ' tying it to the cancelled unload is gone.
            Assert.Equal(700001, riga(l1)(0))
            Assert.False(CBool(riga(l1)(1)))
            For Each id In {l2, s}
                ' The rows from 700002 on lose their number and carico string and are no longer
                ' fully discharged. NULL prints as "" and the bit as "False".
                Assert.Equal({"", "False", ""}, riga(id).ItemArray.Select(Function(v) v.ToString))
            Next
            ' The recovery numbered 700004 loses its number too, and the reference from the unload
            ' is deleted.
            Assert.Equal(DBNull.Value, fnValore("select nRegistrazione__R from formulari_recuperi where id=@p0", r))
            Assert.Null(fnValore("select id from riferimentiCarichi where id_Formulari__S=@p0", s))
            a.fnSuUI(Sub()
                         Dim cs = fnVista(Of nsEcoSystem.frmVCaricoScarico)()
                         ' The register list opened by the menu shows the unload without a number,
                         ' with no refresh by the test.
                         Assert.Equal(DBNull.Value, cs.dgv.ndDt.Select("id=" & s)(0)("nRegistrazione"))
                         cs.Close()
                     End Sub)
        Finally
            fnTogliStampati("A7")
        End Try
    End Sub

    <Fact>
    Public Sub annulla_stampa_rifiuta_campi_vuoti_e_anno_non_valido()
        ' One unload printed as 800001, which none of the refused attempts may touch.
        Dim s = fnRiga(2, "A8", Now.Date, 10, nReg:=800001)
        Dim testi As New List(Of String), aperta As Boolean, dlg As Form = Nothing
        a.fnSuUI(Sub()
                     clsAmbiente.fnRispondi(Of nsEcoSystem.frmAnnullaStampaRegCS)(Sub(f)
                                                                                      dlg = f
                                                                                      ' prova saves the field's value and puts in the test
                                                                                      ' value. It queues Yes for the confirmation and OK
                                                                                      ' for the error box, clicks Annulla stampa, then
                                                                                      ' puts the old value back so the next case has only
                                                                                      ' one fault.
                                                                                      Dim prova = Sub(campo As String, valore As Object)
                                                                                                      Dim prima = fnCampo(f, campo).getDataValue
                                                                                                      fnCampo(f, campo).setDataValue(valore)
                                                                                                      fnRispondiMsg(testi, DialogResult.Yes, DialogResult.OK)
                                                                                                      CType(f.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items("btnAnnullaStampa").PerformClick()
                                                                                                      fnCampo(f, campo).setDataValue(prima)
                                                                                                  End Sub
                                                                                      ' daN is valid from the start, so each case below
                                                                                      ' fails on its own field only.
                                                                                      fnCampo(f, "daN").setDataValue(800001)
                                                                                      prova("anno", DBNull.Value)
                                                                                      prova("daN", DBNull.Value)
                                                                                      ' A year two years back is refused as an invalid
                                                                                      ' year, unlike the empty fields, which fail as red
                                                                                      ' fields.
                                                                                      prova("anno", Now.Year - 2)
                                                                                      ' The dialog must still be open after the refused
                                                                                      ' attempts.
                                                                                      aperta = f.Visible
                                                                                      f.Close()
                                                                                  End Sub)
                     fnMenu("btnAnnullaStampaRegistro")
                     dlg.Dispose()
                 End Sub)
        ' Read before fnTogliStampati removes the row, and the cleanup runs before the asserts.
        Dim n = fnValore("select nRegistrazione from formulari where id=@p0", s)
        fnTogliStampati("A8")
        Assert.True(aperta)
        Dim attenzione = "Sicuro di voler annullare la stampa del registro di carico/scarico?", correggere = "Correggere prima gli errori (campi in rosso)."
        ' Each attempt asks for confirmation first and shows its error only after the Yes.
        Assert.Equal({attenzione, correggere, attenzione, correggere, attenzione, "Anno non valido."}, testi)
        Assert.Equal(800001, n)
    End Sub

    <Fact>
    Public Sub importa_aziende_elimina_chiede_e_toglie_le_aziende_con_codice()
        ' azienda writes a company with the given code and one legal site, so conta is 2 for a
        ' company while both rows exist.
        Dim azienda = Function(codice As Integer)
                          Dim id = a.RO.fnNewId
                          fnValore("insert into aziende (id, codice, ragioneSociale) values (@p0, @p1, 'I7')", id, codice)
                          fnValore("insert into aziende_sedi (id, id_Padre, nRiga, sedeLegale) values (@p0, @p1, 0, 1)", a.RO.fnNewId, id)
                          Return id
                      End Function
        Dim conCodice = azienda(7001), senzaCodice = azienda(0)
        ' conta adds the company row to its sites: 2 before deletion, 0 once both are gone.
        Dim conta = Function(id As Long) CInt(fnValore("select count(*) from aziende where id=@p0", id)) + CInt(fnValore("select count(*) from aziende_sedi where id_Padre=@p0", id))
        Dim testi As New List(Of String), dopoNo As Integer, dlg As Form = Nothing
        a.fnSuUI(Sub()
                     clsAmbiente.fnRispondi(Of nsEcoSystem.frmImportaAziende)(Sub(f)
                                                                                  dlg = f
                                                                                  Dim elimina = CType(f.Controls.Find("btnElimina", True)(0), Button)
                                                                                  ' No comes first, and nothing may be deleted.
                                                                                  fnRispondiMsg(testi, DialogResult.No)
                                                                                  elimina.PerformClick()
                                                                                  dopoNo = conta(conCodice)
                                                                                  ' Then Yes: the company with code 7001 and its site
                                                                                  ' go, while the one with code 0 stays with its site.
                                                                                  fnRispondiMsg(testi, DialogResult.Yes)
                                                                                  elimina.PerformClick()
                                                                                  f.Close()
                                                                              End Sub)
                     fnMenu("btnImportaAziende")
                     dlg.Dispose()
                 End Sub)
        Assert.Equal(2, dopoNo)
        ' testi(0) is the text of the first confirmation; the second is appended after it.
        Assert.Equal("Sicuro di voler eliminare tutte le aziende?", testi(0))
        Assert.Equal(0, conta(conCodice))
        Assert.Equal(2, conta(senzaCodice))
    End Sub

    <Fact>
    Public Sub solo_prg_vede_importa_e_correzioni()
        ' accedi answers the login form with the same text as username and password, then runs
        ' frmAvvio's non-public fnLogin by reflection. The answer is set up first.
        Dim accedi = Sub(utente As String)
                         clsAmbiente.fnRispondi(Of nsClient.frmLogin)(Sub(f)
                                                                          f.txtUsername.Text = utente
                                                                          f.txtPassword.Text = utente
                                                                          f.btnOk.PerformClick()
                                                                      End Sub)
                         GetType(nsEcoSystem.frmAvvio).GetMethod("fnLogin", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(a.frm, Nothing)
                     End Sub
        ' Available is read rather than Visible, because Visible of a ToolStripItem is False while
        ' its menu is not shown, whereas Available reflects the item's own setting.
        Dim visibili = Function() {"btnImportaAziende", "btnCorrezioneGiacenze"}.Select(Function(n) fnVoce(n).Available).ToArray
        a.fnSuUI(Sub()
                     Try
                         accedi("admin")
                         Assert.Equal({False, False}, visibili())
                     Finally
                         ' Finally logs in as prg again, so later tests see the items prg sees.
                         accedi("prg")
                     End Try
                     Assert.Equal({True, True}, visibili())
                 End Sub)
    End Sub

    <Fact>
    Public Sub informazioni_mostra_programma_e_ragione_sociale_vuota_se_manca()
        Dim salvata = a.db.fnExeDT("select * from defaultValue")
        ' testo opens Informazioni, reads the text of its label, closes and disposes the form, and
        ' returns the text.
        Dim testo = Function()
                        Dim t As String = Nothing, dlg As Form = Nothing
                        a.fnSuUI(Sub()
                                     clsAmbiente.fnRispondi(Of nsClient.frmAbout)(Sub(f)
                                                                                      dlg = f
                                                                                      t = f.lblTesto.Text
                                                                                      f.Close()
                                                                                  End Sub)
                                     fnMenu("btnInfo")
                                     dlg.Dispose()
                                 End Sub)
                        Return t
                    End Function
        Dim conNome = testo()
        ' With the company row present, the text ends with its ragioneSociale.
        Assert.EndsWith("Concesso in licenza a: " & CStr(salvata.Rows(0)("ragioneSociale")), conNome)
        ' With defaultValue empty, the text must end with the bare label.
        a.db.fnExeNonQuery("delete from defaultValue")
        Try
            Assert.EndsWith("Concesso in licenza a: ", testo())
        Finally
            fnRipristinaDefaultValue(salvata)
        End Try
    End Sub
End Class
