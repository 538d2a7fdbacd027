''' <summary>
''' Loads this user's data row from the _users table, selecting by the inherited id.
''' </summary>
Public Class clsUserInfo
    Inherits nsClient.clsUserInfo

    Public Overrides Sub ndCaricaDr()
        Me.dr = nsClient.modAvvio.db.fnExeDR("select * from _users where id=" & id)
    End Sub

End Class
