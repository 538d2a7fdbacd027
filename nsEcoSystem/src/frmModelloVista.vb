''' <summary>
''' The program's list form: every frmV* form inherits it, as frmModelloMod inherits the framework's edit form.
''' </summary>
Public Class frmModelloVista
    Inherits nsClient.frmModelloVista
End Class
