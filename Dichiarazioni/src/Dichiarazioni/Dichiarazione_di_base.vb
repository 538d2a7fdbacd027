' Builds fixed-width fields and delimited records for a declaration file. The two field kinds,
' alfa for padded upper-case text and num for zero-padded numbers with a comma before the
' decimals, check a value when it is set and render it through Stringa, which throws for a field
' never given a value. Subclasses of Record call AddAlfa and AddNum in column order, and that call
' order is the output order. clsDichiarazione joins the lines of its records in insertion order,
' so one unset field in any record makes the whole output throw.
Namespace Dichiarazioni

Public Class alfa
    Implements TipoCampo
    Dim Lung As Integer
    Dim myValore As String
    Dim myNome As String
    
    ''' <summary>
    ''' Stays True until a value gets through the setter. A field created without a value must
    ''' therefore be assigned before Stringa is read.
    ''' </summary>
    Private nonAssegnato As Boolean=True

    Public Sub New(Lung As Integer)
        Me.Lung = Lung
    End Sub


    Public ReadOnly Property LungStringa As Integer Implements TipoCampo.LungStringa
        Get
            Return Lung
        End Get
    End Property

    Public ReadOnly Property Stringa As String Implements TipoCampo.Stringa
        Get
            If nonAssegnato Then Throw New Exception("Non è stato dato nessun valore a questo campo (" & Me.Nome & ")")

            ' Left-aligns the value in a column of exactly Lung characters. With Lung 5 and value
            ' "ROMA", the format "{0,-5}" gives "ROMA " with one trailing space; the setter keeps
            ' values within Lung, so nothing is cut.
            Return String.Format("{0,-" & Lung & "}", myValore)
        End Get
    End Property
    
    Public Property Valore As Object Implements TipoCampo.Valore
        Get
            Return myvalore
        End Get
        Set(value As Object)
            If TypeOf value Is String = False Then
                Throw New Exception("Per questo tipo di campo il valore deve essere string" & " (" & Me.Nome & ")")
            End If
            Dim v As String = value
            ' Only these lowercase accented vowels become vowel plus apostrophe. Every other
            ' character is only upper-cased below, so "città" is stored as "CITTA'".
            v = v.Replace("à", "A'")
            v = v.Replace("è", "E'")
            v = v.Replace("é", "E'")
            v = v.Replace("ì", "I'")
            v = v.Replace("ù", "U'")
            v = v.Replace("ò", "O'")
            v = v.ToUpper

            ' The length is measured after the rewrite, so "caffè" has 5 characters but "CAFFE'"
            ' counts as 6 against Lung. A refused value leaves the field as it was.
            If Len(v) > Lung Then
                Throw New Exception("Superata la lunghezza massima per questo campo (" & Me.Nome & "). Valore attuale: " & v)
            End If
            myvalore = v
            nonAssegnato = False
        End Set

    End Property

    Public Property Nome As String Implements TipoCampo.Nome
        Get
            Return myNome
        End Get
        Set(value As String)
            myNome = value
        End Set
    End Property

End Class

Public Class num
    Implements TipoCampo
    Dim Interi As Integer
    Dim Decimali As Integer
    Dim myValore As Decimal
    Dim myNome As String
    Private nonAssegnato As Boolean

    Public Sub New(Interi As Integer, Decimali As Integer)
        nonAssegnato = True
        Me.Interi = Interi
        Me.Decimali = Decimali
    End Sub

    Public ReadOnly Property LungStringa As Integer Implements TipoCampo.LungStringa
        Get
            ' The extra character is the comma, so 7 and 3 give a width of 11. A leading minus on
            ' a negative value is not counted here.
            If Decimali = 0 Then
                Return Interi
            Else
                'Separatore decimali
                Return Interi + Decimali + 1
            End If
        End Get
    End Property

    Public ReadOnly Property Stringa As String Implements TipoCampo.Stringa
        Get
            If nonAssegnato Then Throw New Exception("Non è stato dato nessun valore a questo campo (" & Me.Nome & ")")
            Dim P, D As String
            Dim Piccolo As Integer
            P = ""
            For i = 1 To Interi
                P &= "0"
            Next
            D = ""
            For i = 1 To Decimali
                D &= "0"
            Next
            Dim Valore As String
            Valore = If(myValore < 0, "-", "") & String.Format("{0:" & P & "}", Math.Truncate(Math.Abs(myValore)))
            If Decimali > 0 Then
                ' The fraction is scaled to a whole number and converted to Integer. With Decimali
                ' 3 and 12.5, (12.5 - 12) * 1000 = 500, which gives "0000012,500" when Interi is
                ' 7; 12.05 gives 50, padded by "000" to "050".
                Piccolo = (Math.Abs(myValore) - Math.Truncate(Math.Abs(myValore))) * 10 ^ Decimali
                Valore &= "," & String.Format("{0:" & D & "}", Piccolo)
            End If
            Return Valore
        End Get
    End Property

    
    Public Property Valore As Object Implements TipoCampo.Valore
        Get
            Return myValore
        End Get
        Set(value As Object)
            If IsNumeric(value) = False Then Throw New Exception("Per questo tipo di campo il valore deve essere numerico" & " (" & Me.Nome & ")")
            Dim v As Decimal = value
            'controllo lunghezza parte intera
            Dim i As Integer
            Dim dec As String
            ' Floor rounds toward minus infinity, and the Decimal result is narrowed to Integer,
            ' so a magnitude beyond the Integer range throws an overflow error before any length
            ' check. For -2.25, i is -3 and the fraction below is 0.75.
            i = Math.Floor(v)
            ' The fraction is written with at most 14 decimals and no trailing zeros, for example
            ' "0.25". Mid from position 3 drops the "0" and the separator, leaving "25". A whole
            ' number gives "0", which leaves an empty string.
            dec = String.Format("{0:0.##############}", v - i)
            dec = Mid(dec, 3)
            ' The minus sign of i takes one of the Interi places, so -3 needs Interi of at least
            ' 2. With Decimali 3, the value 1.2345 fails the next check because "2345" has four
            ' digits.
            If Len(CStr(i)) > Interi Then Throw New Exception("Superata la lunghezza massima della parte intera per questo campo" & " (" & Me.Nome & "). Valore attuale: " & v)
            If Len(dec) > Decimali Then Throw New Exception("Superata la lunghezza massima della parte decimale per questo campo" & " (" & Me.Nome & "). Valore attuale: " & v)
            ' A refused value leaves the field as it was.
            myValore = v
            nonAssegnato = False
        End Set
    End Property

    Public Property Nome As String Implements TipoCampo.Nome
        Get
            Return myNome
        End Get
        Set(value As String)
            myNome = value
        End Set
    End Property

End Class

Public MustInherit Class Record
    Protected r As New RecordGenerico
    Public Sub New(Optional ByVal Separatore As String = ";", Optional ByVal Terminatore As String = vbCrLf)
        r.Separatore = Separatore
        r.Terminatore = Terminatore
    End Sub
    Default Public ReadOnly Property Item(ByVal key As String) As TipoCampo
        Get
            Return r(key)
        End Get
    End Property
    Default Public ReadOnly Property Item(ByVal index As Integer) As TipoCampo
        Get
            Return r(index)
        End Get
    End Property

    Public ReadOnly Property Stringa As String
        Get
            Return r.Stringa
        End Get
    End Property

    ''' <summary>
    ''' r upper-cases keys, so two names that differ only in case collide, and the second Add
    ''' throws.
    ''' </summary>
    Protected Sub AddAlfa(ByVal key As String, ByVal lung As Integer)
        Dim Campo As New alfa(lung)
        Campo.Nome = key
        r.Add(key, Campo)
    End Sub
    ''' <summary>
    ''' Valore is set before Nome. If the value is refused, the error message shows an empty name,
    ''' and the field is never added.
    ''' </summary>
    Protected Sub AddAlfa(ByVal key As String, ByVal lung As Integer, ByVal Valore As String)
        Dim Campo As New alfa(lung)
        Campo.Valore = Valore
        Campo.Nome = key
        r.Add(key, Campo)
    End Sub

    Protected Sub AddNum(ByVal key As String, ByVal interi As Integer, ByVal decimali As Integer)
        Dim Campo As New num(interi, decimali)
        Campo.Nome = key
        r.Add(key, Campo)
    End Sub

    Protected Sub AddNum(ByVal key As String, ByVal interi As Integer, ByVal decimali As Integer, ByVal Valore As Object)
        Dim Campo As New num(interi, decimali)
        Campo.Valore = Valore
        Campo.Nome = key
        r.Add(key, Campo)
    End Sub

End Class

Public Class clsDichiarazione
    Dim coll As New Collection

    'Definisco le proprietà della collection che mi servono
    Default Public ReadOnly Property Item(ByVal key As String) As Record
        Get
            Return coll(UCase(key))
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As Record
        Get
            Return coll(index)
        End Get
    End Property

    Public Sub Add(ByVal key As String, ByVal value As Record)
        coll.Add(value, UCase(key))
    End Sub

    Public Sub Add(ByVal value As Record)
        coll.Add(value)
    End Sub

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

    Public ReadOnly Property Stringa As String
        Get
            Dim Valore As String = ""
            ' Collection indexes start at 1. Each record's text already ends with its terminator,
            ' so the texts are simply concatenated. A record with an unset field throws from its
            ' own Stringa and stops the whole result.
            For i = 1 To coll.Count
                Valore &= DirectCast(coll(i), Record).Stringa
            Next
            If Valore = "" Then Throw New Exception("Dichiarazione vuota")
            Return Valore
        End Get
    End Property

End Class

End Namespace
