' Sets up the users list view: it builds the grid, hides the 'prg' account from users who are not
' prg, and binds the grid to a SQL query on _users. The base view gets the edit form type and
' table name before its controls are initialized, and the grid is then initialized, sorted by
' username and loaded. A menu deletion runs the base deletion first and then clears l.utenti.
Imports nsControls, nsClient, ns

Public Class frmVUsers
    Inherits frmModelloVista

    Private WithEvents dgv As clsGriglia
    'necessario per fare il cast

    Protected Overrides Sub fnInitialize()
        dgv = ui.BuildUp(Of ndGriglia)(dgvControl).p


        MyBase.frmModType = GetType(frmMUsers)
        Dim strWhere As String = ""
        ' Only a prg user sees every row; everyone else gets the filter that drops the row whose
        ' username is 'prg'.
        If Not CType(modAvvio.app.user, nsControls.clsUserInfo).isPrg Then strWhere = " where username<>'prg'"
        dgv.ndDataSource = New clsDataSourceSQL(nsClient.modAvvio.db, "select * from _users" & strWhere, -1)

        MyBase.ndNomeTabella = "_users"
        fnInitializeControls(dgv, pnl, mnu)

        ' These grid steps run last, after the data source and table name are set, and the refresh
        ' loads the rows.
        dgv.fnInitialize(True)
        dgv.setOrderBy(False, "username")
        dgv.fnRefresh()
    End Sub

    Protected Overrides Sub fnMnuEliminaClick()
        ' The base deletion runs before the clear.
        MyBase.fnMnuEliminaClick()
        l.utenti.fnClear()
    End Sub
End Class
