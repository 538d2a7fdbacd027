''' <summary>
''' The server-side "FP" object that nsEcoSystem's modAvvio.ROFP connects to through remoting. Nothing
''' calls a member of it, so it has none.
''' </summary>
Public Class clsFP
    Inherits MarshalByRefObject
End Class
