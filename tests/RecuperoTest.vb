Imports Xunit
Imports System.Windows.Forms
Imports nsEcoSystem

''' <summary>Recupero (tipoRecord 1): Carico / Scarico, Nuovo, Recupero opens frmMRecupero; its recovery rows are loads of the register.</summary>
<Collection("ambiente")>
Public Class RecuperoTest
    Private ReadOnly a As clsAmbiente

    Public Sub New(a As clsAmbiente)
        Me.a = a
    End Sub

    ''' <summary>
    ''' On the UI thread, with the Carico / Scarico list open: Nuovo, Recupero, a recupero of 300 kg of 170405 with the
    ''' recovery rows righe (cer__R, dataRegistrazione__R, quantitaKg__R), then azione on frmMRecupero (it saves or closes).
    ''' </summary>
    Private Shared Sub fnNuovoRecupero(v As frmVCaricoScarico, nFormulario As String, righe As Object()(), azione As Action(Of frmMRecupero))
        clsAmbiente.fnRispondi(Of frmScegliCaricoScarico)(Sub(f) CType(f.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items("btnRecupero").PerformClick())
        clsAmbiente.fnRispondi(Of frmMRecupero)(Sub(f)
                                                    SfogliaTest.fnScegli(Of frmVCER)("cer", "170405")
                                                    SfogliaTest.fnSfoglia(f, "CER")
                                                    f.Controls.Find("nFormulario", True)(0).Text = nFormulario
                                                    CType(f.Controls.Find("statoFisico", True)(0), nsControls.ndComboBox).setDataValue(1)
                                                    f.Controls.Find("quantitaKg", True)(0).Text = "300"
                                                    Dim dt = f.s.dati.lstTabelleMolti("formulari_recuperi").dt
                                                    For Each riga In righe
                                                        Dim r = dt.NewRow
                                                        r("cer__R") = riga(0)
                                                        r("dataRegistrazione__R") = riga(1)
                                                        r("quantitaKg__R") = riga(2)
                                                        dt.Rows.Add(r)
                                                    Next
                                                    azione(f)
                                                End Sub)
        fnMenu(v).btnNuovo.PerformClick()
    End Sub

    Private Shared Function fnMenu(v As frmVCaricoScarico) As nsClient.tlsMenuVista
        Return CType(v.Controls.Find("mnu", True)(0), nsClient.tlsMenuVista)
    End Function

    Private Function fnApriLista() As frmVCaricoScarico
        a.frm.MainMenuStrip.Items("btnCaricoScarico").PerformClick()
        Return Application.OpenForms.OfType(Of frmVCaricoScarico).First
    End Function

    ''' <summary>The row of the record id made current in the list.</summary>
    Private Shared Sub fnSeleziona(v As frmVCaricoScarico, id As Long)
        Dim g = CType(v, nsClient.frmModelloVista).dgv.dgv
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CLng(r.Cells("id").Value) = id).Cells("nFormulario")
    End Sub

    <Fact>
    Public Sub recupero_con_due_righe_carica_il_cer_delle_righe_e_si_riapre_in_frmMRecupero()
        a.db.fnExeScalar("insert into aziende (id, ragioneSociale, codiceFiscale) values (980901, 'Cliente Recupero spa', 'CLNRCP80A01H612X')")
        Dim prima = {SfogliaTest.fnGiacenza(a.db, "170405"), SfogliaTest.fnGiacenza(a.db, "170201")}
        Dim titolo As String = Nothing, ok As Boolean, id As Long, riaperto As Object() = Nothing, duplicato As Object = Nothing
        a.fnSuUI(Sub()
                     Dim v = fnApriLista()
                     fnNuovoRecupero(v, "R9-1", {New Object() {"170201", Now.Date, 100}, New Object() {"170201", Now.Date, 50}},
                                     Sub(f)
                                         SfogliaTest.fnScegli(Of frmVAziende)("ragioneSociale", "Cliente Recupero spa")
                                         SfogliaTest.fnScegli(Of frmVAziende_Sedi)("indirizzo", Nothing)
                                         SfogliaTest.fnSfoglia(f, "id_Aziende__Pro")
                                         titolo = f.Text
                                         id = f.s.dati.id
                                         ok = f.fnSalva().ok
                                     End Sub)
                     fnSeleziona(v, id)
                     clsAmbiente.fnRispondi(Of frmMRecupero)(Sub(f)
                                                                 riaperto = {f.s.dati.record("proCodiceFiscale"), f.s.dati.lstTabelleMolti("formulari_recuperi").lstRecord.Count}
                                                                 f.Close()
                                                             End Sub)
                     fnMenu(v).btnModifica.PerformClick()
                     fnSeleziona(v, id)
                     clsAmbiente.fnRispondi(Of frmMRecupero)(Sub(f)
                                                                 duplicato = f.s.dati.record("tipoRecord")
                                                                 f.Close()
                                                             End Sub)
                     fnMenu(v).btnDuplica.PerformClick()
                     v.Close()
                 End Sub)
        Assert.Equal("Operazione di RECUPERO", titolo)
        Assert.True(ok)
        Assert.Equal(2, CInt(a.db.fnExeScalar("select count(*) from formulari_recuperi where cer__R='170201' and id_Padre=" & id)))
        Assert.Equal({prima(0) - 300D, prima(1) + 150D}, {SfogliaTest.fnGiacenza(a.db, "170405"), SfogliaTest.fnGiacenza(a.db, "170201")})
        Assert.Equal(New Object() {"CLNRCP80A01H612X", 2}, riaperto)
        Assert.Equal(1, CInt(duplicato))
    End Sub

    <Fact>
    Public Sub riga_con_cer_senza_data_rifiutata_sulla_sua_cella()
        Dim ok As Boolean = True, errore As String = Nothing
        a.fnSuUI(Sub()
                     Dim v = fnApriLista()
                     fnNuovoRecupero(v, "R9-2", {New Object() {"170201", DBNull.Value, 5}},
                                     Sub(f)
                                         ok = f.fnSalva().ok
                                         errore = f.s.dati.lstTabelleMolti("formulari_recuperi").lstRecord(0).GetColumnError("dataRegistrazione__R")
                                         f.Close()
                                     End Sub)
                     v.Close()
                 End Sub)
        Assert.False(ok)
        Assert.Equal("Campo obbligatorio quando viene inserito un codice CER", errore)
    End Sub

    <Fact>
    Public Sub eliminazione_di_un_recupero_stampato_rifiutata()
        Dim id As Long, risposte As Integer
        a.fnSuUI(Sub()
                     Dim v = fnApriLista()
                     fnNuovoRecupero(v, "R9-3", {New Object() {"170201", Now.Date, 20}},
                                     Sub(f)
                                         id = f.s.dati.id
                                         f.fnSalva()
                                     End Sub)
                     ' Printed on the register; on the day the other tests print, so that no save of today is refused.
                     Dim cmd As New SqlClient.SqlCommand("update formulari set nRegistrazione=1, dataRegistrazione=@data where id=@id")
                     cmd.Parameters.AddWithValue("@data", Now.Date.AddDays(-10))
                     cmd.Parameters.AddWithValue("@id", id)
                     a.db.fnExeScalar(cmd)
                     CType(v, nsClient.frmModelloVista).dgv.fnRefresh()
                     fnSeleziona(v, id)
                     clsAmbiente.fnRispondiNome("MessageBoxForm", Sub(conferma)
                                                                      risposte += 1
                                                                      conferma.DialogResult = DialogResult.Yes
                                                                      clsAmbiente.fnRispondiNome("MessageBoxForm", Sub(errore)
                                                                                                                       risposte += 1
                                                                                                                       errore.DialogResult = DialogResult.OK
                                                                                                                   End Sub)
                                                                  End Sub)
                     fnMenu(v).btnElimina.PerformClick()
                     v.Close()
                 End Sub)
        Assert.Equal(2, risposte)
        Assert.Equal(1, CInt(a.db.fnExeScalar("select count(*) from formulari where id=" & id)))
    End Sub
End Class
