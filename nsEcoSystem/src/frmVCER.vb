''' <summary>
''' Shows the "cer" table in a grid: it builds the grid, binds it to a data-table source, hands it
''' to the base form, then sorts by "cer" and refreshes.
''' </summary>
Public Class frmVCER
    Inherits frmModelloVista

    Private WithEvents dgv As nsControls.clsGriglia

    Protected Overrides Sub fnInitialize()
        dgv = ns._Modulo.ui.BuildUp(dgvControl).p

        MyBase.frmModType = Nothing
        Dim ds As New nsControls.clsDataSourceDT
        ds.fnAssocia(l.cer.ndDt)
        dgv.ndDataSource = ds
        MyBase.ndNomeTabella = "cer"
        MyBase.fnInitializeControls(dgv, Me.pnl, mnu)
        dgv.fnInitialize(True)
        dgv.setOrderBy(False, "cer")
        dgv.fnRefresh()
    End Sub

End Class
