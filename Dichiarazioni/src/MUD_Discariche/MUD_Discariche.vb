' Defines the record layouts of one declaration file as subclasses of Record. Each layout passes
' the shared separator and terminator from Costanti and lists its fields in output order. Each
' layout starts with a two-character TipoRecord preset to its own code, followed by alfa and num
' fields whose widths fix the rendered columns. A field created with a value acts as a default;
' the caller must assign the rest before Stringa, or rendering throws. The XX layout holds count
' fields named after the other codes, and nothing in this file fills them.
Imports Dichiarazioni.Dichiarazioni

Namespace MUD_Discariche
''' <summary>
''' Both constants equal the defaults of Record's constructor and are passed explicitly, so every
''' layout here takes them from this one place.
''' </summary>
Public Module Costanti
    Public Const Separatore = ";"
    Public Const Terminatore = vbCrLf
End Module

''' <summary>
''' Only TipoRecord, e-mail and Riservato start with values; every other field must be assigned.
''' </summary>
Public Class clsRecordXX
    Inherits Record
    Public Sub New()
        MyBase.New(Separatore, Terminatore)

        AddAlfa("TipoRecord", 2, "XX")
        AddAlfa("Release", 7)
        AddNum("TipoFile", 2, 0)
        ' These are whole-number fields of 8 and 6 digits padded with zeros on the left: 930 in
        ' OraCreazione renders as "000930", and a longer value is refused.
        AddNum("DataCreazione", 8, 0)
        AddNum("OraCreazione", 6, 0)
        AddNum("nTotRecord", 8, 0)
        AddNum("nRecordAA", 5, 0)
        AddNum("nRecordAB", 5, 0)
        AddNum("nRecordBA", 5, 0)
        AddNum("nRecordBB", 5, 0)
        AddNum("nRecordBC", 5, 0)
        AddNum("nRecordBD", 5, 0)
        AddNum("nRecordBE", 5, 0)
        AddNum("nRecordDA", 5, 0)
        AddNum("nRecordDB", 5, 0)
        AddNum("nRecordRA", 5, 0)
        AddNum("nRecordRB", 5, 0)
        AddNum("nRecordRC", 5, 0)
        AddNum("nRecordRD", 5, 0)
        AddNum("nRecordRE", 5, 0)
        AddNum("nRecordRF", 5, 0)
        AddNum("nRecordVC", 5, 0)
        AddNum("nRecordVD", 5, 0)
        AddNum("nRecordVE", 5, 0)
        AddNum("nRecordVF", 5, 0)
        AddNum("nRecordVG", 5, 0)
        AddNum("nRecordVH", 5, 0)
        AddNum("nRecordIA", 5, 0)
        AddNum("nRecordIB", 5, 0)
        AddNum("nRecordIC", 5, 0)
        AddNum("nRecordID", 5, 0)
        AddNum("nRecordIE", 5, 0)
        AddNum("nRecordIF", 5, 0)
        AddNum("nRecordMA", 5, 0)
        AddNum("FILLER-01", 5, 0)
        AddAlfa("codiceFiscale", 16)
        AddAlfa("RagioneSociale", 60)
        AddAlfa("Via", 30)
        AddAlfa("Civico", 10)
        AddAlfa("CAP", 5)
        AddAlfa("Citta", 30)
        AddAlfa("SiglaProvincia", 2)
        AddAlfa("PrefissoTelefonico", 5)
        AddAlfa("NumeroTelefonico", 10)
        ' An empty default passes the length check and renders as 60 spaces, so these two columns
        ' may be left unset.
        AddAlfa("e-mail", 60, "")
        AddAlfa("Riservato", 30, "")

    End Sub
End Class
''' <summary>
''' Every field except TipoRecord is created without a value, so each one must be set before
''' Stringa.
''' </summary>
Public Class clsRecordAA
    Inherits Record
    Public Sub New()
        MyBase.New(Separatore, Terminatore)

        AddAlfa("TipoRecord", 2, "AA")
        AddNum("AnnoRiferimento", 4, 0)
        AddAlfa("CodiceFiscaleIdentificativo", 16)
        AddAlfa("CodiceIdentificazioneUL", 15)
        AddAlfa("codiceIstat", 6)
        AddNum("nREA", 9, 0)
        AddNum("TotaleAddetti", 5, 0)
        AddAlfa("RagioneSociale", 60)
        AddNum("IstatProvinciaUL", 3, 0)
        AddNum("IstatComuneUL", 3, 0)
        AddAlfa("ViaUL", 30)
        AddAlfa("CivicoUL", 6)
        AddAlfa("CAPUL", 5)
        AddAlfa("PrefissoTelefonicoUL", 5)
        AddAlfa("NumeroTelefonicoUL", 10)
        AddNum("IstatProvinciaSL", 3, 0)
        AddNum("IstatComuneSL", 3, 0)
        AddAlfa("ViaSL", 30)
        AddAlfa("CivicoSL", 6)
        AddAlfa("CAPSL", 5)
        AddAlfa("PrefissoTelefonicoSL", 5)
        AddAlfa("NumeroTelefonicoSL", 10)
        AddAlfa("CognomeLR", 25)
        AddAlfa("NomeLR", 25)
        AddNum("DataCompilazione", 8, 0)
        AddNum("MesiAttivita", 2, 0)
        ' A one-digit numeric field accepts only 0 to 9, because a minus sign would take the
        ' single place.
        AddNum("AnnullaSostituisce", 1, 0)
        ' As a text field it can be given an empty string and render as eight spaces, whereas the
        ' numeric DataCompilazione needs digits.
        AddAlfa("DataSostituita", 8)

    End Sub
End Class
''' <summary>
''' The fields up to IMB need values. The date fields, nRegEmas and every field from Incenerimento
''' on start with empty text or 0.
''' </summary>
Public Class clsRecordAB
    Inherits Record
    Public Sub New()
        MyBase.New(Separatore, Terminatore)
        AddAlfa("TipoRecord", 2, "AB")
        AddNum("AnnoRiferimento", 4, 0)
        AddAlfa("CodiceFiscaleIdentificativo", 16)
        AddAlfa("CodiceIdentificazioneUL", 15)
        AddNum("nRIF", 6, 0)
        AddNum("nINT", 6, 0)
        AddNum("AUT", 1, 0)
        AddNum("ROT", 1, 0)
        AddNum("FRA", 1, 0)
        AddNum("nTraRaee", 2, 0)
        AddNum("nCrRaee", 2, 0)
        AddNum("IMB", 1, 0)
        AddAlfa("vfuDatAut1", 8, "")
        AddAlfa("vfuDatAut2", 8, "")
        AddAlfa("raeeDatAut1", 8, "")
        AddAlfa("raeeDatAut2", 8, "")
        AddAlfa("dataCertEmas", 8, "")
        AddAlfa("nRegEmas", 9, "")
        AddAlfa("dataCertIso", 8, "")
        ' The four-argument AddNum sets the value at creation. 0 passes the checks at any width
        ' and renders as zeros, so a 9-digit field gives "000000000".
        AddNum("Incenerimento", 1, 0, 0)
        AddNum("CapAutComp1", 9, 0, 0)
        AddNum("CapAutCompPer1", 9, 0, 0)
        AddNum("CapAutCompNonPer1", 9, 0, 0)
        AddNum("Concenerimento", 1, 0, 0)
        AddNum("CapAutComp2", 9, 0, 0)
        AddNum("CapAutCompPer2", 9, 0, 0)
        AddNum("CapAutCompNonPer2", 9, 0, 0)
        AddNum("claDis1", 1, 0, 0)
        AddNum("qtaDep1", 9, 0, 0)
        AddNum("claDis2", 1, 0, 0)
        AddNum("qtaDep2", 9, 0, 0)
        AddNum("claDis3", 1, 0, 0)
        AddNum("qtaDep3", 9, 0, 0)
        AddNum("claDis4", 1, 0, 0)
        AddNum("qtaDep4", 9, 0, 0)
        AddNum("claDis5", 1, 0, 0)
        AddNum("qtaDep5", 9, 0, 0)

    End Sub

End Class
''' <summary>
''' sfVischioso, sfAltro and every field from RifGiac on start at 0; all the others must be set.
''' Each quantity is followed by a one-digit unit field.
''' </summary>
Public Class clsRecordBA
    Inherits Record
    Public Sub New()
        MyBase.New(Separatore, Terminatore)

        AddAlfa("TipoRecord", 2, "BA")
        AddNum("AnnoRiferimento", 4, 0)
        AddAlfa("CodiceFiscaleIdentificativo", 16)
        AddAlfa("CodiceIdentificazioneUL", 15)
        AddNum("nSchedaRif", 4, 0)
        AddAlfa("CodiceRifiuto", 6)
        AddNum("sfSolidoPol", 1, 0)
        AddNum("sfSolidoNonPol", 1, 0)
        AddNum("sfFangosoPal", 1, 0)
        AddNum("sfLiquido", 1, 0)
        AddNum("sfAeriforme", 1, 0)
        AddNum("sfVischioso", 1, 0, 0)
        AddNum("sfAltro", 1, 0, 0)

        ' Renders in 11 characters: 1234.5 gives "0001234,500", while 12345678 is refused for
        ' having eight integer digits.
        AddNum("RifiutoProdottoUL", 7, 3)
        AddNum("UnitaMisura1", 1, 0)
        AddNum("RifiutoRicevutoTerzi", 7, 3)
        AddNum("UnitaMisura2", 1, 0)
        AddNum("nRT", 5, 0)
        AddNum("RifiutoProdottoFuoriUL", 7, 3)
        AddNum("UnitaMisura3", 1, 0)
        AddNum("nRE", 5, 0)
        AddNum("RifTras", 7, 3)
        AddNum("UMTras", 1, 0)
        AddNum("nTE", 5, 0)
        AddNum("RifiutoConsegnatoTerzi", 7, 3)
        AddNum("UnitaMisura4", 1, 0)
        AddNum("nDR", 5, 0)
        AddNum("RifGiac", 7, 3, 0)
        AddNum("UMGiac", 1, 0, 0)
        AddNum("RifGiacSma", 7, 3, 0)
        AddNum("UMGiacSma", 1, 0, 0)
        AddNum("RifRec", 7, 3, 0)
        AddNum("UMRec", 1, 0, 0)
        AddNum("RifSmal", 7, 3, 0)
        AddNum("UMSmal", 1, 0, 0)
    End Sub

End Class
''' <summary>
''' The fields up to Nazione must be set; CodReg and every field from Privati on have defaults.
''' </summary>
Public Class clsRecordBB
    Inherits Record
    Public Sub New()
        MyBase.New(Separatore, Terminatore)

        AddAlfa("TipoRecord", 2, "BB")
        AddNum("AnnoRiferimento", 4, 0)
        AddAlfa("CodiceFiscaleIdentificativo", 16)
        AddAlfa("CodiceIdentificazioneUL", 15)
        AddNum("nSchedaRIF", 4, 0)
        AddAlfa("CodiceRifiuto", 6)
        AddAlfa("TipoAllegato", 2)
        AddNum("nAllegato", 5, 0)
        AddAlfa("CodiceFiscale", 16)
        AddAlfa("RagioneSociale", 60)
        AddNum("IstatProvincia", 3, 0)
        AddNum("IstatComune", 3, 0)
        AddAlfa("Via", 30)
        AddAlfa("Civico", 6)
        AddAlfa("CAP", 5)
        AddNum("Quantita", 7, 3)
        AddNum("UnitaMisura", 1, 0)
        AddAlfa("Nazione", 20)
        AddAlfa("CodReg", 6, "")
        AddNum("Privati", 1, 0, 0)
        AddNum("QuantitaEst", 7, 3, 0)
        ' These unit fields default to 1, while their quantities default to 0.
        AddNum("UnitaMisuraEst", 1, 0, 1)
        AddNum("QuantitaRec", 7, 3, 0)
        AddNum("UnitaMisuraRec", 1, 0, 1)
        AddNum("QuantitaEne", 7, 3, 0)
        AddNum("UnitaMisuraEne", 1, 0, 1)

    End Sub

End Class

''' <summary>
''' None of these fields has a default except TipoRecord, so all of them must be assigned, zeros
''' included. Each numbered quantity has 7 integer and 3 decimal digits and is paired with a
''' one-digit unit column.
''' </summary>
Public Class clsRecordBD
    Inherits Record
    Public Sub New()
        MyBase.New(Separatore, Terminatore)

        AddAlfa("TipoRecord", 2, "BD")
        AddNum("AnnoRiferimento", 4, 0)
        AddAlfa("CodiceFiscaleIdentificativo", 16)
        AddAlfa("CodiceIdentificazioneUL", 15)
        AddNum("nSchedaRIF", 4, 0)
        AddAlfa("CodiceRifiuto", 6)
        AddNum("nProgAll", 4, 0)
        AddNum("tipImpianto", 2, 0)
        AddNum("opArt191", 1, 0)
        AddNum("CategoriaDiscarica", 1, 0)
        AddNum("Quantita", 7, 3)
        AddNum("D2", 7, 3)
        AddNum("D2UnitaMisura", 1, 0)
        AddNum("D3", 7, 3)
        AddNum("D3UnitaMisura", 1, 0)
        AddNum("D4", 7, 3)
        AddNum("D4UnitaMisura", 1, 0)
        AddNum("D6", 7, 3)
        AddNum("D6UnitaMisura", 1, 0)
        AddNum("D7", 7, 3)
        AddNum("D7UnitaMisura", 1, 0)
        AddNum("D8", 7, 3)
        AddNum("D8UnitaMisura", 1, 0)
        AddNum("D9", 7, 3)
        AddNum("D9UnitaMisura", 1, 0)
        AddNum("D10", 7, 3)
        AddNum("D10UnitaMisura", 1, 0)
        AddNum("D11", 7, 3)
        AddNum("D11UnitaMisura", 1, 0)
        AddNum("D13", 7, 3)
        AddNum("D13UnitaMisura", 1, 0)
        AddNum("D14", 7, 3)
        AddNum("D14UnitaMisura", 1, 0)
        AddNum("D15", 7, 3)
        AddNum("D15UnitaMisura", 1, 0)


    End Sub
End Class

''' <summary>
''' Same pattern as the BD layout, with R-numbered quantity and unit pairs followed by giacenza.
''' Only the final pair, giacenzaSma and its unit, defaults to 0.
''' </summary>
Public Class clsRecordBE
    Inherits Record
    Public Sub New()
        MyBase.New(Separatore, Terminatore)

        AddAlfa("TipoRecord", 2, "BE")
        AddNum("AnnoRiferimento", 4, 0)
        AddAlfa("CodiceFiscaleIdentificativo", 16)
        AddAlfa("CodiceIdentificazioneUL", 15)
        AddNum("nSchedaRIF", 4, 0)
        AddAlfa("CodiceRifiuto", 6)
        AddNum("nProgAll", 4, 0)
        ' A quantity and its unit are separate columns, so 2.5 renders as "0000002,500", then the
        ' separator, then the unit digit.
        AddNum("R1", 7, 3)
        AddNum("R1UnitaMisura", 1, 0)
        AddNum("R2", 7, 3)
        AddNum("R2UnitaMisura", 1, 0)
        AddNum("R3", 7, 3)
        AddNum("R3UnitaMisura", 1, 0)
        AddNum("R4", 7, 3)
        AddNum("R4UnitaMisura", 1, 0)
        AddNum("R5", 7, 3)
        AddNum("R5UnitaMisura", 1, 0)
        AddNum("R6", 7, 3)
        AddNum("R6UnitaMisura", 1, 0)
        AddNum("R7", 7, 3)
        AddNum("R7UnitaMisura", 1, 0)
        AddNum("R8", 7, 3)
        AddNum("R8UnitaMisura", 1, 0)
        AddNum("R9", 7, 3)
        AddNum("R9UnitaMisura", 1, 0)
        AddNum("R10", 7, 3)
        AddNum("R10UnitaMisura", 1, 0)
        AddNum("R11", 7, 3)
        AddNum("R11UnitaMisura", 1, 0)
        AddNum("R12", 7, 3)
        AddNum("R12UnitaMisura", 1, 0)
        AddNum("R13", 7, 3)
        AddNum("R13UnitaMisura", 1, 0)
        AddNum("giacenza", 7, 3)
        AddNum("giacenzaUnitaMisura", 1, 0)
        AddNum("giacenzaSma", 7, 3, 0)
        AddNum("giacenzaUnitaMisuraSma", 1, 0, 0)

    End Sub
End Class

End Namespace
