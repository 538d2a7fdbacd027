' Keeps the fields of one record in insertion order under upper-cased keys and renders them as one
' delimited line. Stringa writes the text of each field followed by Separatore, including after
' the last field, then appends Terminatore once.
Namespace Dichiarazioni

'Collection di tipi diversi
Public Class RecordGenerico
    Dim coll As New Collection
    Public Separatore As String
    Public Terminatore As String
    Public Sub New(Optional ByVal Separatore As String = ";", Optional ByVal Terminatore As String = vbCrLf)
        Me.Separatore = Separatore
        Me.Terminatore = Terminatore
    End Sub
    'Definisco le proprietà della collection che mi servono
    Default Public ReadOnly Property Item(ByVal key As String) As TipoCampo
        Get
            Return coll(UCase(key))
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As TipoCampo
        Get
            Return coll(index)
        End Get
    End Property

    Public Sub Add(ByVal key As String, ByVal value As TipoCampo)
        coll.Add(value, UCase(key))
    End Sub

    ''' <summary>
    ''' Any exception from the keyed lookup, such as one for a missing key, is reported as False.
    ''' </summary>
    Public Function Contains(ByVal key As String) As Boolean
        Try
            Dim obj As Object = coll.Item(UCase(key))
            Return True
        Catch e As System.Exception
            Return False
        End Try
    End Function

    Public Sub Remove(ByVal key As String)
        coll.Remove(UCase(key))
    End Sub

    Public ReadOnly Property Stringa() As String
        Get
            Dim Valore As String = ""
            For i = 1 To coll.Count
                ' Fields rendering "XX" and "ROMA " with ";" and CRLF give "XX;ROMA ;" followed by
                ' CRLF.
                Valore &= DirectCast(coll.Item(i), TipoCampo).Stringa & Separatore
            Next
            ' With no fields nothing has been appended, so an empty record is refused before the
            ' terminator is added.
            If Valore = "" Then Throw New Exception("Record vuoto")
            Valore &= Terminatore
            Return Valore
        End Get
    End Property

End Class
End Namespace
