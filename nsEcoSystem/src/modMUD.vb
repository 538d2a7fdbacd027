Imports System.Data.SqlClient
Imports Dichiarazioni.Dichiarazioni
Imports Dichiarazioni.MUD_Discariche

''' <summary>
''' Writes the MUD declaration of the previous calendar year: XX, AA, AB, then for each CER of the
''' register a BA with its BB attachments (RT producers, DR destinations) and the BE / BD of its
''' recovery and disposal codes. Quantities are in kg, unit code 1.
''' </summary>
Public Module modMUD

    Public Sub ndCrea(ByVal sfd As SaveFileDialog)
        If sfd.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            IO.File.WriteAllText(sfd.FileName, fnDichiarazione(Now.Year - 1).Stringa)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Crea file MUD")
        End Try
    End Sub

    Public Function fnDichiarazione(ByVal anno As Integer) As clsDichiarazione
        Dim dv As DataRow = db.fnExeDR("select * from defaultValue")
        Dim cf As String = dv("codiceFiscale")
        Dim lstRecord As New List(Of Record)

        Dim aa As New clsRecordAA
        fnImposta(aa, anno, cf, "codiceIstat", dv("ulIstatAttivita"), "nREA", dv("ulRea"), "TotaleAddetti", dv("ulNAddetti"),
                  "RagioneSociale", dv("ragioneSociale"), "IstatProvinciaUL", dv("ulIstatProvincia"), "IstatComuneUL", dv("ulIstatComune"),
                  "ViaUL", dv("ulIndirizzo"), "CivicoUL", dv("ulNCivico"), "CAPUL", dv("ulCAP"), "PrefissoTelefonicoUL", dv("ulPrefTel"),
                  "NumeroTelefonicoUL", dv("ulTel"), "IstatProvinciaSL", dv("slIstatProvincia"), "IstatComuneSL", dv("slIstatComune"),
                  "ViaSL", dv("slIndirizzo"), "CivicoSL", dv("slNCivico"), "CAPSL", dv("slCAP"), "PrefissoTelefonicoSL", dv("slPrefTel"),
                  "NumeroTelefonicoSL", dv("slTel"), "CognomeLR", dv("rapLegCognome"), "NomeLR", dv("rapLegNome"),
                  "DataCompilazione", Now.ToString("yyyyMMdd"), "MesiAttivita", dv("ulMesiAttivita"), "AnnullaSostituisce", 0, "DataSostituita", "")
        lstRecord.Add(aa)
        Dim ab As New clsRecordAB
        lstRecord.Add(ab)

        Dim nScheda As Integer = 0
        For Each drCer As DataRow In fnDT("select distinct cer from vRegistroCS where dataRegistrazione>=@dataI and dataRegistrazione<@dataF order by cer", anno, "").Rows
            Dim cer As String = drCer("cer")
            Dim formulari = fnDT("select * from formulari where cer=@cer and dataRegistrazione>=@dataI and dataRegistrazione<@dataF order by dataRegistrazione, id", anno, cer).Rows.Cast(Of DataRow)
            Dim recuperi = fnDT("select * from formulari_recuperi where cer__R=@cer and dataRegistrazione__R>=@dataI and dataRegistrazione__R<@dataF", anno, cer).Rows.Cast(Of DataRow)
            Dim carichi = formulari.Where(Function(r) r("tipoRecord") = 0).ToList
            Dim scarichi = formulari.Where(Function(r) r("tipoRecord") = 2).ToList
            Dim produttori = carichi.GroupBy(Function(r) r("id_Aziende__Pro")).ToList
            Dim destinatari = scarichi.GroupBy(Function(r) r("id_Aziende__Des")).ToList
            nScheda += 1
            Dim codice As String = New String(cer.Where(AddressOf Char.IsDigit).ToArray)

            Dim ba As New clsRecordBA
            fnImposta(ba, anno, cf, "nSchedaRif", nScheda, "CodiceRifiuto", codice, "sfAeriforme", 0,
                      "RifiutoProdottoUL", recuperi.Sum(Function(r) CDec(r("quantitaKg__R"))), "RifiutoRicevutoTerzi", carichi.Sum(AddressOf fnKg),
                      "nRT", produttori.Count, "RifiutoProdottoFuoriUL", 0, "nRE", 0, "RifTras", 0, "nTE", 0,
                      "RifiutoConsegnatoTerzi", scarichi.Sum(AddressOf fnKg), "nDR", destinatari.Count)
            Dim sf() As String = {"sfSolidoPol", "sfSolidoNonPol", "sfFangosoPal", "sfLiquido"}
            For i = 1 To 4
                Dim stato As String = i.ToString
                ba(sf(i - 1)).Valore = If(formulari.Any(Function(r) r("statoFisico").ToString = stato), 1, 0)
            Next
            For Each campo In {"UnitaMisura1", "UnitaMisura2", "UnitaMisura3", "UMTras", "UnitaMisura4"}
                ba(campo).Valore = 1
            Next
            lstRecord.Add(ba)

            For Each allegato In {New With {.tipo = "RT", .prefisso = "pro", .gruppi = produttori}, New With {.tipo = "DR", .prefisso = "des", .gruppi = destinatari}}
                Dim nAllegato As Integer = 0
                For Each gruppo In allegato.gruppi
                    Dim dr As DataRow = gruppo.Last
                    Dim p As String = allegato.prefisso
                    nAllegato += 1
                    Dim bb As New clsRecordBB
                    fnImposta(bb, anno, cf, "nSchedaRIF", nScheda, "CodiceRifiuto", codice, "TipoAllegato", allegato.tipo, "nAllegato", nAllegato,
                              "CodiceFiscale", dr(p & "CodiceFiscale"), "RagioneSociale", dr(p & "RagioneSociale"), "IstatProvincia", dr(p & "IstatProvincia"),
                              "IstatComune", dr(p & "IstatComune"), "Via", dr(p & "Indirizzo"), "Civico", dr(p & "NCivico"), "CAP", dr(p & "CAP"),
                              "Quantita", gruppo.Sum(AddressOf fnKg), "UnitaMisura", 1, "Nazione", "")
                    lstRecord.Add(bb)
                Next
            Next

            ' Recovery (R) and disposal (D) codes of the loads: one BE and one BD, each only when used.
            For Each rda In {"R", "D"}
                Dim lettera As String = rda
                Dim perCodice = carichi.Where(Function(r) CStr(r("codAttivitaDest")).StartsWith(lettera)).GroupBy(Function(r) CStr(r("codAttivitaDest"))).ToDictionary(Function(g) g.Key, Function(g) g.Sum(AddressOf fnKg))
                If perCodice.Count = 0 Then Continue For
                Dim rec As Record
                If lettera = "R" Then
                    rec = New clsRecordBE
                    fnImposta(rec, anno, cf, "giacenza", fnGiacenza(anno, cer), "giacenzaUnitaMisura", 1)
                Else
                    rec = New clsRecordBD
                    fnImposta(rec, anno, cf, "tipImpianto", 0, "opArt191", 0, "CategoriaDiscarica", 0, "Quantita", If(perCodice.ContainsKey("D1"), perCodice("D1"), 0))
                End If
                fnImposta(rec, anno, cf, "nSchedaRIF", nScheda, "CodiceRifiuto", codice, "nProgAll", 1)
                For i = 1 To 15
                    Dim cod As String = lettera & i
                    If Not fnHaCampo(rec, cod) Then Continue For
                    rec(cod).Valore = If(perCodice.ContainsKey(cod), perCodice(cod), 0)
                    rec(cod & "UnitaMisura").Valore = 1
                Next
                lstRecord.Add(rec)
            Next
        Next
        fnImposta(ab, anno, cf, "nRIF", nScheda, "nINT", 0, "AUT", 0, "ROT", 0, "FRA", 0, "nTraRaee", 0, "nCrRaee", 0, "IMB", 0)

        Dim xx As New clsRecordXX
        fnImposta(xx, anno, cf, "codiceFiscale", cf, "Release", My.Application.Info.Version.ToString(3), "TipoFile", 1, "DataCreazione", Now.ToString("yyyyMMdd"),
                  "OraCreazione", Now.ToString("HHmmss"), "nTotRecord", lstRecord.Count, "FILLER-01", 0, "RagioneSociale", dv("ragioneSociale"),
                  "Via", dv("slIndirizzo"), "Civico", dv("slNCivico"), "CAP", dv("slCAP"), "Citta", dv("slComune"), "SiglaProvincia", dv("slProvincia"),
                  "PrefissoTelefonico", dv("slPrefTel"), "NumeroTelefonico", dv("slTel"))
        For Each tipo In {"AA", "AB", "BA", "BB", "BC", "BD", "BE", "DA", "DB", "RA", "RB", "RC", "RD", "RE", "RF", "VC", "VD", "VE", "VF", "VG", "VH", "IA", "IB", "IC", "ID", "IE", "IF", "MA"}
            Dim t As String = tipo
            xx("nRecord" & t).Valore = lstRecord.Where(Function(r) r("TipoRecord").Valore = t).Count
        Next

        Dim d As New clsDichiarazione
        d.Add(xx)
        For Each r In lstRecord
            d.Add(r)
        Next
        Return d
    End Function

    ''' <summary>
    ''' Sets the year and the declarant's codice fiscale where the record has them, then each
    ''' name / value pair.
    ''' </summary>
    Private Sub fnImposta(ByVal rec As Record, ByVal anno As Integer, ByVal cf As String, ByVal ParamArray campiValori() As Object)
        If fnHaCampo(rec, "AnnoRiferimento") Then rec("AnnoRiferimento").Valore = anno
        If fnHaCampo(rec, "CodiceFiscaleIdentificativo") Then
            rec("CodiceFiscaleIdentificativo").Valore = cf
            rec("CodiceIdentificazioneUL").Valore = ""
        End If
        For i = 0 To campiValori.Length - 1 Step 2
            rec(campiValori(i)).Valore = campiValori(i + 1)
        Next
    End Sub

    Private Function fnHaCampo(ByVal rec As Record, ByVal campo As String) As Boolean
        Try
            Return rec(campo) IsNot Nothing
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The verified weight wins when present, as in the stock count.
    ''' </summary>
    Private Function fnKg(ByVal dr As DataRow) As Decimal
        Return ns._object.nvl(dr("quantitaKgVerificato"), ns._object.nvl(dr("quantitaKg"), 0D))
    End Function

    ''' <summary>
    ''' The stock of the CER on the year's last day, counted as ndGiacenza counts it: movements and
    ''' corrections dated before the first day of the next year.
    ''' </summary>
    Private Function fnGiacenza(ByVal anno As Integer, ByVal cer As String) As Decimal
        Return ns._object.nvl(fnDT("select sum(tot) from (select sum((case tipoRecord when 0 then 1 else -1 end) * (case when quantitaKgVerificato is not null then quantitaKgVerificato else quantitaKg end)) as tot from vRegistroCS where cer=@cer and dataRegistrazione<@dataF union all select sum(quantitaKg) from correzioniGiacenze where cer=@cer and data<@dataF) T", anno, cer).Rows(0)(0), 0D)
    End Function

    Private Function fnDT(ByVal sql As String, ByVal anno As Integer, ByVal cer As String) As DataTable
        Using cn As SqlConnection = db.fnOpenCn
            Dim cmd As New SqlCommand(sql, cn)
            cmd.Parameters.Add("@dataI", SqlDbType.DateTime).Value = New Date(anno, 1, 1)
            cmd.Parameters.Add("@dataF", SqlDbType.DateTime).Value = New Date(anno + 1, 1, 1)
            cmd.Parameters.Add("@cer", SqlDbType.VarChar).Value = cer
            Return db.fnExeDT(cmd)
        End Using
    End Function

End Module
