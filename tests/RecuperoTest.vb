Imports Xunit
Imports System.Windows.Forms
Imports nsEcoSystem

''' <summary>Recupero (tipoRecord 1): Carico / Scarico, Nuovo, Recupero opens frmMRecupero; its recovery rows are loads of the register.</summary>
<Collection("ambiente")>
Public Class RecuperoTest
    ''' <summary>
    ''' Shared environment from the "ambiente" collection fixture, passed in by xUnit through the
    ''' constructor.
    ''' </summary>
    Private ReadOnly a As clsAmbiente

    Public Sub New(a As clsAmbiente)
        Me.a = a
    End Sub

    ''' <summary>
    ''' Types righe into the grid g as a user does: each value into its column of the grid's last row, the blank
    ''' row the edit form keeps at the end.
    ''' </summary>
    Public Shared Sub fnScriviRighe(g As DataGridView, colonne As String(), righe As Object()())
        ' Each entry of righe holds one value per name in colonne, in the same order; values pass
        ' through CStr, so numbers and dates are typed as text.
        For Each riga In righe
            ' Re-read for every row, because editing the blank last row is expected to make the
            ' grid add a new blank one below it.
            Dim r = g.Rows(g.Rows.Count - 1)
            For i = 0 To colonne.Length - 1
                g.CurrentCell = r.Cells(colonne(i))
                ' BeginEdit(True) selects the cell's text, so the assigned Text replaces it;
                ' EndEdit then commits it to the row.
                g.BeginEdit(True)
                g.EditingControl.Text = CStr(riga(i))
                g.EndEdit()
            Next
        Next
    End Sub

    ''' <summary>
    ''' Also used for an update, whose result is ignored.
    ''' </summary>
    Private Function fnValore(sql As String, id As Long) As Object
        Dim cmd As New SqlClient.SqlCommand(sql)
        cmd.Parameters.AddWithValue("@id", id)
        Return a.db.fnExeScalar(cmd)
    End Function

    Private Shared Function fnMenu(v As frmVCaricoScarico) As nsClient.tlsMenuVista
        ' Searches the form's controls recursively; indexing (0) throws if no "mnu" control
        ' exists.
        Return CType(v.Controls.Find("mnu", True)(0), nsClient.tlsMenuVista)
    End Function

    ''' <summary>The row of the record id made current in the list.</summary>
    Private Shared Sub fnSeleziona(v As frmVCaricoScarico, id As Long)
        Dim g = CType(v, nsClient.frmModelloVista).dgv.dgv
        ' First throws if no row has that id; moving the current cell to nFormulario makes that
        ' row current for the menu buttons clicked next.
        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CLng(r.Cells("id").Value) = id).Cells("nFormulario")
    End Sub

    <Fact>
    Public Sub recupero_con_due_righe_carica_il_cer_delle_righe_si_riapre_e_si_duplica()
        a.db.fnExeScalar("insert into aziende (id, ragioneSociale, codiceFiscale) values (980901, 'Cliente Recupero spa', 'CLNRCP80A01H612X')")
        ' Stock of both CER codes before the test, so the final check compares differences and not
        ' absolute amounts.
        Dim prima = {SfogliaTest.fnGiacenza(a.db, "170405"), SfogliaTest.fnGiacenza(a.db, "170201")}
        ' Typed into the grid as text, so the string follows the current culture.
        Dim oggi = Now.Date.ToShortDateString
        Dim titolo As String = Nothing, ok As Boolean, id, idCopia As Long, riaperto As Object = Nothing
        ' All form work runs inside fnSuUI; the values it captures are checked only after it
        ' returns.
        a.fnSuUI(Sub()
                     a.frm.MainMenuStrip.Items("btnCaricoScarico").PerformClick()
                     Dim v = Application.OpenForms.OfType(Of frmVCaricoScarico).First
                     ' Each answer is registered before the click that opens its form: here the
                     ' chooser and the recovery form, both opened by btnNuovo.
                     clsAmbiente.fnRispondi(Of frmScegliCaricoScarico)(Sub(f) CType(f.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items("btnRecupero").PerformClick())
                     clsAmbiente.fnRispondi(Of frmMRecupero)(Sub(f)
                                                                 ' The CER browse is answered before it is opened,
                                                                 ' the same order used for the producer below.
                                                                 SfogliaTest.fnScegli(Of frmVCER)("cer", "170405")
                                                                 SfogliaTest.fnSfoglia(f, "CER")
                                                                 f.Controls.Find("nFormulario", True)(0).Text = "R9-1"
                                                                 CType(f.Controls.Find("statoFisico", True)(0), nsControls.ndComboBox).setDataValue(1)
                                                                 f.Controls.Find("quantitaKg", True)(0).Text = "300"
                                                                 fnScriviRighe(CType(f.Controls.Find("formulari_recuperi", True)(0), DataGridView), {"cer__R", "dataRegistrazione__R", "quantitaKg__R"},
                                                                               {New Object() {"170201", oggi, 100}, New Object() {"170201", oggi, 50}})
                                                                 SfogliaTest.fnScegli(Of frmVAziende)("ragioneSociale", "Cliente Recupero spa")
                                                                 SfogliaTest.fnScegli(Of frmVAziende_Sedi)("indirizzo", Nothing)
                                                                 SfogliaTest.fnSfoglia(f, "id_Aziende__Pro")
                                                                 titolo = f.Text
                                                                 ' Read before saving, and every later query filters
                                                                 ' on it.
                                                                 id = f.s.dati.id
                                                                 ok = f.fnSalva().ok
                                                             End Sub)
                     fnMenu(v).btnNuovo.PerformClick()
                     fnSeleziona(v, id)
                     clsAmbiente.fnRispondi(Of frmMRecupero)(Sub(f)
                                                                 riaperto = f.s.dati.record("proCodiceFiscale")
                                                                 f.Close()
                                                             End Sub)
                     ' The reopened record is only read and closed, so this step changes no stock.
                     fnMenu(v).btnModifica.PerformClick()

                     ' One row printed on the register: the copy's rows are new and not printed.
                     fnValore("update formulari_recuperi set nRegistrazione__R=9 where id=(select min(id) from formulari_recuperi where id_Padre=@id)", id)
                     fnSeleziona(v, id)
                     clsAmbiente.fnRispondi(Of frmMRecupero)(Sub(f)
                                                                 idCopia = f.s.dati.id
                                                                 f.fnSalva()
                                                             End Sub)
                     fnMenu(v).btnDuplica.PerformClick()
                     v.Close()
                 End Sub)
        Assert.Equal("Operazione di RECUPERO", titolo)
        Assert.True(ok)
        Assert.Equal(2, CInt(fnValore("select count(*) from formulari_recuperi where cer__R='170201' and id_Padre=@id", id)))
        ' Original and copy each unload 300 kg of 170405 and load 100 + 50 = 150 kg of 170201: 2 ×
        ' 300 = 600 down, 2 × 150 = 300 up.
        Assert.Equal({prima(0) - 600D, prima(1) + 300D}, {SfogliaTest.fnGiacenza(a.db, "170405"), SfogliaTest.fnGiacenza(a.db, "170201")})
        Assert.Equal("CLNRCP80A01H612X", riaperto)
        Assert.Equal({"1", "CLNRCP80A01H612X"}, {fnValore("select tipoRecord from formulari where id=@id", idCopia).ToString, fnValore("select proCodiceFiscale from formulari where id=@id", idCopia)})
        ' The copy's two rows total 150 kg and none carries the register number set on the
        ' original.
        Assert.Equal(150D, CDec(fnValore("select sum(quantitaKg__R) from formulari_recuperi where nRegistrazione__R is null and id_Padre=@id", idCopia)))
        Assert.Equal(1, CInt(fnValore("select count(*) from formulari_recuperi where nRegistrazione__R is not null and id_Padre=@id", id)))
    End Sub
End Class
