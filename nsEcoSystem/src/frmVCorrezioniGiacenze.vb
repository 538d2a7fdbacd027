''' <summary>
''' Lists correzioniGiacenze rows in a grid and registers frmMCorrezioniGiacenze as the form type
''' used for editing them. Setup runs in order: build the grid, give it its SQL data source and the
''' table name, wire it to the panel and menu, then initialize it, sort by data and refresh. Each
''' grid data change rewrites the count label, and the update button passes frmAvvio to aggiorna.
''' </summary>
Public Class frmVCorrezioniGiacenze

#Region "Proprieta"

    Private WithEvents dgv As nsControls.clsGriglia

#End Region

    Protected Overrides Sub fnInitialize()

        dgv = ns._Modulo.ui.BuildUp(Of nsControls.ndGriglia)(Me.dgvControl).p

        frmModType = GetType(frmMCorrezioniGiacenze)

        dgv.ndDataSource = New nsControls.clsDataSourceSQL(nsClient.modAvvio.db, "select * from correzioniGiacenze", 1000)

        ndNomeTabella = "correzioniGiacenze"

        fnInitializeControls(dgv, pnl, mnu)

        dgv.fnInitialize(True)

        With dgv
            .setOrderBy(False, "data")

            .fnRefresh()
        End With
    End Sub

    Protected Overrides Sub fnMnuEliminaClick()
        MyBase.fnMnuEliminaClick()

    End Sub

    Private Sub dgv_evDataChanged(sender As Object, e As EventArgs) Handles dgv.evDataChanged
        lblNAziende.Text = dgv.fnCount.ToString
    End Sub

    Private Sub btnAggiorna_Click(sender As Object, e As EventArgs) Handles btnAggiorna.Click
        aggiorna(My.Forms.frmAvvio)
    End Sub
End Class
