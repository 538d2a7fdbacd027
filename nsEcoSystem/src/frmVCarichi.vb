''' <summary>
''' Shows rows from the SQL function fTotaleCarichi in a grid, bounded by two date parameters.
''' Initialization builds the grid, binds it to the query with a wide default date range, passes it
''' to the base view, sorts by cer and loads it. The year filter later narrows both dates to one
''' calendar year, and the count label is updated whenever the grid's data changes.
''' </summary>
Public Class frmVCarichi
    Inherits frmModelloVista

    Private WithEvents dgv As nsControls.clsGriglia

    Protected Overrides Sub fnInitialize()
        dgv = ns._Modulo.ui.BuildUp(Of nsControls.ndGriglia)(dgvControl).p

        frmModType = Nothing

        dgv.ndDataSource = New nsControls.clsDataSourceSQL(nsClient.modAvvio.db, "select * from fTotaleCarichi(@dataI,@dataF)", 1000)
        CType(dgv.ndDataSource, nsControls.clsDataSourceSQL).setParameter("@dataI", New Date(2001, 1, 1))
        CType(dgv.ndDataSource, nsControls.clsDataSourceSQL).setParameter("@dataF", New Date(2031, 12, 31))


        Me.ndNomeTabella = "formulari"
        MyBase.fnInitializeControls(dgv, pnl, mnu)
        dgv.fnInitialize(True)
        dgv.setOrderBy(False, "cer")
        dgv.fnRefresh()


    End Sub
    Private Sub dgv_evDataChanged(ByVal sender As Object, ByVal e As EventArgs) Handles dgv.evDataChanged
        Me.lblNOperazioni.Text = dgv.fnCount.ToString
    End Sub
    Private Sub btnAggiorna_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAggiorna.Click
        modFunzioni.aggiorna(My.Forms.frmAvvio)
    End Sub

    Private Sub fltAnno_evFilterCustom(ByVal sender As nsControls.iCtlFilter, ByVal e As nsControls.clsFilterCustomEventArgs) Handles fltAnno.evFilterCustom
        ' The filter value must convert to an integer year; for example, 2015 sets the range from
        ' 1 January 2015 to 31 December 2015.
        CType(dgv.ndDataSource, nsControls.clsDataSourceSQL).setParameter("@dataI", New Date(Convert.ToInt32(fltAnno.ndValue), 1, 1))
        CType(dgv.ndDataSource, nsControls.clsDataSourceSQL).setParameter("@dataF", New Date(Convert.ToInt32(fltAnno.ndValue), 12, 31))
    End Sub
End Class
