''' <summary>
''' Shows the aziende table in a grid sorted by ragioneSociale, with frmMAziende as the form type
''' and a label that tracks the row count. Setup assigns the SQL source and sort before the first
''' refresh.
''' </summary>
Public Class frmVAziende
    Inherits frmModelloVista

    Private WithEvents dgv As nsControls.clsGriglia

    Protected Overrides Sub fnInitialize()

        dgv = ns._Modulo.ui.BuildUp(Of nsControls.ndGriglia)(dgvControl).p
        frmModType = GetType(frmMAziende)
        dgv.ndDataSource = New nsControls.clsDataSourceSQL(nsClient.modAvvio.db, "select * from aziende", 1000)
        ndNomeTabella = "aziende"
        fnInitializeControls(dgv, pnl, mnu)
        dgv.fnInitialize(True)
        ' Setting the sort before fnRefresh means the first load is already ordered.
        dgv.setOrderBy(False, "ragioneSociale")
        dgv.fnRefresh()
    End Sub

    Protected Overrides Sub fnMnuEliminaClick()
        MyBase.fnMnuEliminaClick()
        ' Runs only after the base deletion has finished.
        l.aziende.fnClear()
    End Sub

    Private Sub dgv_evDataChanged(sender As Object, e As System.EventArgs) Handles dgv.evDataChanged
        ' Recomputed on every grid data change, so the label follows refreshes and deletions.
        lblNAziende.Text = dgv.fnCount.ToString()
    End Sub

    Private Sub btnAggiorna_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiorna.Click

        aggiorna(frmAvvio)

    End Sub
End Class
