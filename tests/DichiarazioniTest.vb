Imports Xunit
Imports Dichiarazioni.Dichiarazioni
Imports Dichiarazioni.MUD_Discariche

Public Class DichiarazioniTest

    <Fact>
    Public Sub alfa_maiuscolo_accenti_riempimento_e_rifiuti()
        ' A field of width 8: the value is upper-cased, è becomes E followed by an apostrophe, and
        ' the rest is filled with spaces. So "caffè" gives "CAFFE'" plus 2 spaces.
        Dim a As New alfa(8) With {.Nome = "Via"}
        a.Valore = "caffè"
        Assert.Equal("CAFFE'  ", a.Stringa)
        ' "perché sì" is 9 characters even before its accents grow, which is over the width of 8,
        ' so the assignment throws.
        Dim ex = Assert.Throws(Of Exception)(Sub() a.Valore = "perché sì")
        Assert.Contains("Superata la lunghezza massima", ex.Message)
        ' A text field refuses a number.
        Assert.Throws(Of Exception)(Sub() a.Valore = 12)
    End Sub

    <Fact>
    Public Sub num_interi_decimali_e_rifiuti()
        ' 7 integer and 3 decimal digits, with zeros in front and a comma as separator: 1234.5
        ' gives "0001234,500".
        Dim n As New num(7, 3)
        n.Valore = 1234.5D
        Assert.Equal("0001234,500", n.Stringa)
        Dim i As New num(4, 0)
        i.Valore = 12
        Assert.Equal("0012", i.Stringa)
        ' 12345 needs 5 of the 4 digits. 0.0005 needs a fourth decimal, which is refused rather
        ' than rounded.
        Assert.Throws(Of Exception)(Sub() i.Valore = 12345)
        Assert.Throws(Of Exception)(Sub() n.Valore = 0.0005D)
        Assert.Throws(Of Exception)(Sub() n.Valore = "dieci")
    End Sub

    <Fact>
    Public Sub campo_non_assegnato_rifiuta_la_riga()
        Dim r As New clsRecordAB
        ' Reading the line of a record with a field never assigned throws, and the message names
        ' the field.
        Dim ex = Assert.Throws(Of Exception)(Function() r.Stringa)
        Assert.Contains("AnnoRiferimento", ex.Message)
    End Sub

    <Fact>
    Public Sub riga_con_separatore_dopo_ogni_campo_e_CRLF()
        Dim r As New clsRecordBA
        r("AnnoRiferimento").Valore = 2025
        r("CodiceFiscaleIdentificativo").Valore = "01234567890"
        r("CodiceIdentificazioneUL").Valore = ""
        r("nSchedaRif").Valore = 1
        r("CodiceRifiuto").Valore = "150101"
        For Each k In {"sfSolidoPol", "sfSolidoNonPol", "sfFangosoPal", "sfLiquido", "sfAeriforme", "UnitaMisura1", "UnitaMisura2", "UnitaMisura3", "UMTras", "UnitaMisura4"}
            r(k).Valore = 0
        Next
        For Each k In {"RifiutoProdottoUL", "RifiutoRicevutoTerzi", "nRT", "RifiutoProdottoFuoriUL", "nRE", "RifTras", "nTE", "RifiutoConsegnatoTerzi", "nDR"}
            r(k).Valore = 0
        Next
        r("RifiutoRicevutoTerzi").Valore = 1500.25D
        Dim s = r.Stringa
        ' The fiscal code is padded to 16 with spaces, the empty UL code becomes 15 spaces and
        ' nSchedaRif 1 becomes "0001". Each field, the record type first, is followed by ';'.
        Assert.StartsWith("BA;2025;01234567890     ;               ;0001;150101;0;", s)
        Assert.Contains(";0001500,250;", s)
        Assert.EndsWith(";0;" & vbCrLf, s)
        ' 35 separators, one per field including the last, before the CRLF.
        Assert.Equal(35, s.Split(";"c).Length - 1)
    End Sub

    <Fact>
    Public Sub dichiarazione_chiavi_ordine_e_vuota()
        Dim d As New clsDichiarazione
        Assert.Throws(Of Exception)(Function() d.Stringa)
        Dim x As New clsRecordAB, y As New clsRecordAB
        For Each r In {x, y}
            r("AnnoRiferimento").Valore = 2025
            r("CodiceFiscaleIdentificativo").Valore = "CF"
            r("CodiceIdentificazioneUL").Valore = ""
            For Each k In {"nRIF", "nINT", "AUT", "ROT", "FRA", "nTraRaee", "nCrRaee", "IMB"}
                r(k).Valore = 0
            Next
        Next
        y("nRIF").Valore = 2
        d.Add("ab", x)
        d.Add("AB2", y)
        ' Keys compare without case: "Ab" finds "ab", and adding "aB" throws ArgumentException.
        Assert.True(d.Contains("Ab"))
        Assert.Same(x, d("AB"))
        Assert.Throws(Of ArgumentException)(Sub() d.Add("aB", y))
        ' One line per record, in the order added: nRIF 0 then 2, each written with 6 digits.
        Dim righe = d.Stringa.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, righe.Length)
        Assert.Contains(";000000;", righe(0))
        Assert.Contains(";000002;", righe(1))
    End Sub

End Class
