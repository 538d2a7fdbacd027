' Stand-in for Microsoft.Office.Interop.Word: Document, Shapes, Shape, TextFrame and Range, the members
' clsStampaFormulario and ns.nsOffice.clsWordDoc call, over the word/document.xml of a .docx file.
' The shapes are the document's anchored drawings; a text box is a wps:txbx inside one of them.
Imports System.IO
Imports System.IO.Compression
Imports System.Xml.Linq
Imports <xmlns:w="http://schemas.openxmlformats.org/wordprocessingml/2006/main">
Imports <xmlns:wp="http://schemas.openxmlformats.org/drawingml/2006/wordprocessingDrawing">

Public Class Document
  Private _percorso As String
  Private _xml As XDocument

  Public ReadOnly Property Shapes As Shapes

  ''' <summary>Opens the .docx file and reads its main part.</summary>
  Public Sub New(FileName As String)
    _percorso = FileName
    Using zip As New ZipArchive(File.OpenRead(FileName), ZipArchiveMode.Read)
      Using s = zip.GetEntry("word/document.xml").Open
        _xml = XDocument.Load(s, LoadOptions.PreserveWhitespace)
      End Using
    End Using
    Shapes = New Shapes(_xml)
  End Sub

  ''' <summary>Writes the document, with the changes made to its shapes, to a new file.</summary>
  Public Sub SaveAs(FileName As String)
    If Path.GetFullPath(FileName) <> Path.GetFullPath(_percorso) Then File.Copy(_percorso, FileName, True)
    Using zip As New ZipArchive(File.Open(FileName, FileMode.Open), ZipArchiveMode.Update)
      zip.GetEntry("word/document.xml").Delete()
      Using s = zip.CreateEntry("word/document.xml").Open
        _xml.Save(s, SaveOptions.DisableFormatting)
      End Using
    End Using
    _percorso = FileName
  End Sub
End Class

Public Class Shapes
  Private _caselle As List(Of Shape)

  Friend Sub New(xml As XDocument)
    _caselle = xml...<wp:anchor>.Select(Function(a) New Shape(a)).ToList
  End Sub

  Public ReadOnly Property Count As Integer
    Get
      Return _caselle.Count
    End Get
  End Property

  ''' <summary>Word collections are 1-based.</summary>
  Public Function Item(index As Integer) As Shape
    Return _caselle(index - 1)
  End Function
End Class

Public Class Shape
  Private _ancora As XElement

  Friend Sub New(ancora As XElement)
    _ancora = ancora
  End Sub

  ''' <summary>The drawing's description (wp:docPr descr).</summary>
  Public ReadOnly Property AlternativeText As String
    Get
      Return If(_ancora.<wp:docPr>.@descr, "")
    End Get
  End Property

  Public ReadOnly Property TextFrame As TextFrame
    Get
      Return New TextFrame(_ancora...<w:txbxContent>.First)
    End Get
  End Property
End Class

Public Class TextFrame
  Public ReadOnly Property TextRange As Range

  Friend Sub New(contenuto As XElement)
    TextRange = New Range(contenuto)
  End Sub
End Class

Public Class Range
  Private _contenuto As XElement

  Friend Sub New(contenuto As XElement)
    _contenuto = contenuto
  End Sub

  ''' <summary>
  ''' The box's paragraphs separated by vbCr. Setting it replaces them with one paragraph per line of the
  ''' value, formatted as the box's first paragraph and run.
  ''' </summary>
  Public Property Text As String
    Get
      Return String.Join(vbCr, _contenuto.<w:p>.Select(Function(p) String.Concat(p...<w:t>.Select(Function(t) t.Value))))
    End Get
    Set(value As String)
      Dim pPr = _contenuto.<w:p>.<w:pPr>.FirstOrDefault
      Dim rPr = _contenuto.<w:p>.<w:r>.<w:rPr>.FirstOrDefault
      _contenuto.RemoveNodes()
      For Each riga In value.Split({vbCrLf, vbCr, vbLf}, StringSplitOptions.None)
        _contenuto.Add(<w:p><%= pPr %><w:r><%= rPr %><w:t xml:space="preserve"><%= riga %></w:t></w:r></w:p>)
      Next
    End Set
  End Property
End Class
