''' <summary>
''' Form type that frmVCorrezioniGiacenze registers as its edit form; initialization and saving only
''' pass through to the inherited form.
''' </summary>
Public Class frmMCorrezioniGiacenze

    Protected Overrides Sub fnInitialize()
        MyBase.fnInitialize()
    End Sub


    Public Overrides Function fnSalva() As nsClient.frmModelloMod.clsSalvaRis

        fnSalva = MyBase.fnSalva
    End Function

End Class
