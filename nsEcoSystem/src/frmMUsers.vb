''' <summary>
''' Calls l.utenti.fnClear after each base save and returns the base save result unchanged.
''' </summary>
Public Class frmMUsers

    Public Overrides Function fnSalva() As nsClient.frmModelloMod.clsSalvaRis
        Dim r As nsClient.frmModelloMod.clsSalvaRis = MyBase.fnSalva
        l.utenti.fnClear()
        Return r
    End Function

End Class
