Imports ns

Public Class frmVComuni
    Inherits frmModelloVista
    Private WithEvents dgv As nsControls.clsGriglia
    Protected Overrides Sub fnInitialize()
        dgv = ui.BuildUp(Of nsControls.ndGriglia)(dgvControl).p

        'Necessario per la registrazione della form nel contenitore e 
        'per le impostazioni della griglia
        frmModType = Nothing
        ' The grid reads the comuni table through this data source wrapper.
        Dim f As New nsControls.clsDataSourceDT
        f.fnAssocia(l.comuni.ndDt)
        dgv.ndDataSource = f

        ndNomeTabella = "comuni"


        'Impostazioni della griglia (escluse le colonne)
        fnInitializeControls(dgv, pnl, mnu)
        dgv.fnInitialize(True)
        dgv.setOrderBy(False, "comune")

        ' Refresh last, so the first load already uses the sort order set above.
        dgv.fnRefresh()
    End Sub

  
End Class
