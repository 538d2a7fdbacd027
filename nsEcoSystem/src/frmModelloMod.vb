''' <summary>
''' Hides the bttNuovo menu button, then runs the base form's own load.
''' </summary>
Public Class frmModelloMod
    Inherits nsClient.frmModelloMod
    Protected Overrides Sub fnLoad()
        tlsMenu.Items("bttNuovo").Visible = False
        MyBase.fnLoad()
    End Sub
End Class
