' Stand-in for ns.nsOffice.clsWordDoc of the maker's framework: a Word document opened from a template
' and saved under a new name.
Imports Word = Microsoft.Office.Interop.Word

Namespace ns.nsOffice
  Public Class clsWordDoc
    ''' <summary>The underlying Word document, whose shapes the callers fill.</summary>
    Public ReadOnly Property ndBase As Word.Document

    ''' <summary>Opens the template; the template file itself is never written.</summary>
    Public Sub New(percorsoModello As String)
      ndBase = New Word.Document(percorsoModello)
    End Sub

    ''' <summary>Saves the document, as filled so far, as a new .docx file.</summary>
    Public Sub fnSalvaConNome(percorso As String)
      ndBase.SaveAs(percorso)
    End Sub
  End Class
End Namespace
