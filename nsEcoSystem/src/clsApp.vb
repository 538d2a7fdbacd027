''' <summary>
''' The program's application object, registered in frmAvvio.fnRegisterType in place of the framework's.
''' </summary>
Public Class clsApp
    Inherits nsClient.clsApp
End Class
