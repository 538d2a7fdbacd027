''' <summary>
''' The program's document service, registered in frmAvvio.fnRegisterType in place of the framework's.
''' </summary>
Public Class clsDocGest
    Inherits nsClient.clsDocGest
End Class
