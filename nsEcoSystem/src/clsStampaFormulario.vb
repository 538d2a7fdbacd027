''' <summary>
''' Fills a Word template for one formulari record with its data. It loads the record, with its
''' physical-state and hazard-class descriptions from _list, and the producer's registered office.
''' It then builds a map from $placeholder$ keys to display strings. Each floating shape whose
''' alternative text contains a key gets that value as its text. The id stored by the constructor
''' drives the single query; fnReplace and cercaValori carry out the matching. The other interface
''' hooks have no body.
''' </summary>
Public Class clsStampaFormulario
  Implements clsDocGest.IPrintPublishViewWordDoc

  ''' <summary>
  ''' Record id, concatenated straight into the SQL text in fnFillTemplate.
  ''' </summary>
  Private _idFormulari As Long

  Public Sub New(idFormulari As Long)
    _idFormulari = idFormulari
  End Sub

  Public Sub fnFillTemplate(doc As ns.nsOffice.clsWordDoc) Implements clsDocGest.IPrintPublishViewWordDoc.fnFillTemplate
    Dim drFormulario As DataRow
    ' The left joins keep the form row even when statoFisico or classePericolosita has no _list
    ' entry; the two Desc columns then come back as DBNull.
    drFormulario = nsClient.modAvvio.db.fnExeDR("Select F.*,Lsf.value as statoFisicoDesc,Lcp.value as classePericolositaDesc from formulari F" &
                                  " left join _list Lsf on Lsf.nameList='statoFisico' and Lsf.code=F.statoFisico" &
                                  " left join _list Lcp on Lcp.nameList='classePericolosita' and Lcp.code=F.classePericolosita where F.id=" & _idFormulari)
    'Recupera la sede legale del produttore
    Dim drSede = nsClient.modAvvio.db.fnExeDR("Select * from aziende_sedi where sedeLegale=1 and id_padre=" & ns._object.nvl(drFormulario("id_Aziende__Pro"), -1))

    ' Every key is added exactly once per call because Dictionary.Add throws on a duplicate, so a
    ' new placeholder needs a new key.
    Dim valori As New Dictionary(Of String, String)(New ns.ndGen.clsCaseInsensitiveEqualityComparer)
    'replace "proRagioneSociale"
    Dim proRagSoc = CStr(drFormulario("proRagioneSociale"))
    ' The registered office is looked up with id -1 when the producer id is null. When a row is
    ' found and any of its five address fields differs from the form's producer address, that
    ' address is appended to the name. For example, "<name>" becomes "<name> - Via Verdi 3 -
    ' Torino (TO)".
    If Not IsNothing(drSede) Then
      If drSede("provincia") <> drFormulario("proProvincia") OrElse
         drSede("indirizzo") <> drFormulario("proIndirizzo") OrElse
         drSede("nCivico") <> drFormulario("proNCivico") OrElse
         drSede("comune") <> drFormulario("proComune") OrElse
         drSede("cap") <> drFormulario("proCap") Then
        proRagSoc &= " - " & drSede("indirizzo") & " " & drSede("nCivico") & " - " & drSede("comune") & " (" & drSede("provincia") & ")"
      End If
    End If

    valori.Add("$proRagioneSociale$", proRagSoc)
    valori.Add("$proCodiceFiscale$", CStr(drFormulario("proCodiceFiscale")))
    valori.Add("$proAutAlbo$", CStr(drFormulario("proAutAlbo")))
    ' nvl turns DBNull into "" first, since CStr on DBNull throws; fields passed to CStr without
    ' nvl must not be null.
    valori.Add("$proAutAlboData$", CStr(ns._object.nvl(drFormulario("proAutAlboData"), "")))
    valori.Add("$nFormulario$", CStr(drFormulario("nFormulario")))
    valori.Add("$dataFormulario$", CStr(ns._object.nvl(drFormulario("dataFormulario"), "")))


    valori.Add("$desRagioneSociale$", CStr(drFormulario("desRagioneSociale")))
    valori.Add("$desCodiceFiscale$", CStr(drFormulario("desCodiceFiscale")))
    valori.Add("$desAutAlbo$", CStr(drFormulario("desAutAlbo")))
    valori.Add("$desAutAlboData$", CStr(ns._object.nvl(drFormulario("desAutAlboData"), "")))

    valori.Add("$traRagioneSociale$", CStr(drFormulario("traRagioneSociale")))
    valori.Add("$traCodiceFiscale$", CStr(drFormulario("traCodiceFiscale")))
    valori.Add("$traAutAlbo$", CStr(drFormulario("traAutAlbo")))
    valori.Add("$traAutAlboData$", CStr(ns._object.nvl(drFormulario("traAutAlboData"), "")))
    valori.Add("$traStabilimento$", CStr(drFormulario("traStabilimento")))

    valori.Add("$descrizioneCer$", CStr(drFormulario("descrizioneCer")))
    valori.Add("$CER$", CStr(drFormulario("CER")))
    valori.Add("$nColli$", CStr(ns._object.nvl(drFormulario("nColli"), "")))

    valori.Add("$codAttivitaDest$", CStr(drFormulario("codAttivitaDest")))

    valori.Add("$carChimicoFisiche$", CStr(drFormulario("carChimicoFisiche")))

    valori.Add("$percorso$", CStr(drFormulario("percorso")))

    valori.Add("$traCognomeNome$", CStr(drFormulario("traCognomeNome")))
    valori.Add("$traTarga$", CStr(drFormulario("traTarga")))
    valori.Add("$traTargaRimorchio$", CStr(drFormulario("traTargaRimorchio")))
    Dim traDataInizioTrasp As String
    If IsDBNull(drFormulario("traDataInizioTrasporto")) Then
      traDataInizioTrasp = ""
    Else
      ' Date and time are separated by six spaces and use a dot between hours and minutes.
      traDataInizioTrasp = CDate(drFormulario("traDataInizioTrasporto")).ToString("dd/MM/yyyy      HH.mm")
    End If
    valori.Add("$traDataInizioTrasporto$", traDataInizioTrasp)
    valori.Add("$statoFisicoDesc$", CStr(drFormulario("statoFisicoDesc")))


    ' Each address placeholder is blank when the matching company name is empty, so an unused
    ' section prints no address.
    If drFormulario("proRagioneSociale") <> "" Then valori.Add("$proIndirizzo$", _
        calcolaIndirizzo(drFormulario("proIndirizzo"), drFormulario("proNCivico"), drFormulario("proCAP"), drFormulario("proComune"), drFormulario("proProvincia"))) _
                               Else valori.Add("$proIndirizzo$", "")

    If drFormulario("desRagioneSociale") <> "" Then valori.Add("$desIndirizzo$", _
        calcolaIndirizzo(drFormulario("desIndirizzo"), drFormulario("desNCivico"), drFormulario("desCAP"), drFormulario("desComune"), drFormulario("desProvincia"))) _
        Else valori.Add("$desIndirizzo$", "")

    If drFormulario("traRagioneSociale") <> "" Then valori.Add("$traIndirizzo$", _
        calcolaIndirizzo(drFormulario("traIndirizzo"), drFormulario("traNCivico"), drFormulario("traCAP"), drFormulario("traComune"), drFormulario("traProvincia"))) _
                          Else valori.Add("$traIndirizzo$", "")

    ' Checkbox placeholders get "X" when ticked and a single space otherwise.
    If drFormulario("traContoProprio") = True Then
      valori.Add("$traContoProprio$", "X")
    Else
      valori.Add("$traContoProprio$", " ")
    End If

    If CBool(drFormulario("normativaADR")) Then
      valori.Add("$adrSI$", "X")
      valori.Add("$adrNO$", " ")
    Else
      valori.Add("$adrSI$", " ")
      valori.Add("$adrNO$", "X")
    End If
    ' CR LF pairs become a single CR, which Word uses as its paragraph mark, so each line break
    ' gives one paragraph.
    valori.Add("$annotazioni$", Trim(drFormulario("annotazioni")).Replace(vbCr & vbLf, vbCr))

    ' Only the first letter of the destination activity code matters. For example, "R13" ticks
    ' $rec$ and "D15" ticks $smal$; any other start leaves both blank.
    If CStr(drFormulario("codAttivitaDest")).StartsWith("D", StringComparison.OrdinalIgnoreCase) Then
      valori.Add("$smal$", "X")
      valori.Add("$rec$", " ")
    ElseIf CStr(drFormulario("codAttivitaDest")).StartsWith("R", StringComparison.OrdinalIgnoreCase) Then
      valori.Add("$smal$", " ")
      valori.Add("$rec$", "X")
    Else
      valori.Add("$smal$", " ")
      valori.Add("$rec$", " ")
    End If
    Dim clasPerico As String = ""
    If Not IsDBNull(drFormulario("classePericolositaDesc")) Then
      clasPerico = CStr(drFormulario("classePericolositaDesc"))
      ' Only the text before the first space of the description is kept; "AB CD" prints as "AB",
      ' and text without a space is kept whole.
      Dim posSpazio as integer= clasPerico.IndexOf(" ")
      If posSpazio>-1 Then
        clasPerico= clasPerico.Substring(0,posSpazio)
      End If
    End If
    valori.Add("$classePericolositaDesc$", clasPerico)

    If Not IsDBNull(drFormulario("quantitaKg")) Then
      valori.Add("$Kg$", "X")
      ' Up to six decimals with no trailing zeros and group separators from the current culture,
      ' e.g. 1234.5 gives "1,234.5" under en-US.
      valori.Add("$quantitaKg$", CDec(drFormulario("quantitaKg")).ToString("#,0.######"))
    Else
      valori.Add("$Kg$", " ")
      valori.Add("$quantitaKg$", "")
    End If


    If Not IsDBNull(drFormulario("quantitaLitri")) Then
      valori.Add("$Litri$", "X")
      valori.Add("$quantitaLitri$", CDec(drFormulario("quantitaLitri")).ToString("#,0.######"))
    Else
      valori.Add("$Litri$", " ")
      valori.Add("$quantitaLitri$", "")
    End If


    If drFormulario("pesoDaVerificare") = True Then
      valori.Add("$pesoDaVerificare$", "X")
    Else
      valori.Add("$pesoDaVerificare$", " ")
    End If


    ' Values 1 to 4 tick the matching box. Any other value adds none of the four keys, so those
    ' shapes keep their template text.
    Select Case drFormulario("statoFisico")
      Case 1
        valori.Add("$statoFisico1$", "X")
        valori.Add("$statoFisico2$", " ")
        valori.Add("$statoFisico3$", " ")
        valori.Add("$statoFisico4$", " ")

      Case 2
        valori.Add("$statoFisico1$", " ")
        valori.Add("$statoFisico2$", "X")
        valori.Add("$statoFisico3$", " ")
        valori.Add("$statoFisico4$", " ")

      Case 3
        valori.Add("$statoFisico1$", " ")
        valori.Add("$statoFisico2$", " ")
        valori.Add("$statoFisico3$", "X")
        valori.Add("$statoFisico4$", " ")

      Case 4
        valori.Add("$statoFisico1$", " ")
        valori.Add("$statoFisico2$", " ")
        valori.Add("$statoFisico3$", " ")
        valori.Add("$statoFisico4$", "X")
    End Select


    ' Replacement runs only after every key has been collected.
    fnReplace(doc.ndBase, valori)
  End Sub

  ''' <summary>
  ''' Walks the document's Shapes collection, which is 1-based, so text in the body outside shapes
  ''' is never touched. Each shape's alternative text is the lookup key. Shapes with empty
  ''' alternative text or no matching key are left unchanged.
  ''' </summary>
  Private Sub fnReplace(docWord As Word.Document, valori As Dictionary(Of String, String))
    Dim shapes As Word.Shapes = docWord.Shapes
    Dim nCasella As Integer = shapes.Count
    For i As Integer = 1 To nCasella
      Dim casella As Word.Shape
      Dim testo As String
      casella = shapes.Item(i)
      testo = casella.AlternativeText
      ' The alternative text may end with a paragraph mark; one trailing CR is removed before
      ' matching.
      If Right(testo, 1) = vbCr Then testo = Mid(testo, 1, Len(testo) - 1)
      If testo <> "" Then
        Dim valNew = cercaValori(testo, valori)
        If Not IsDBNull(valNew) Then
          shapes.Item(i).TextFrame.TextRange.Text = valNew
        End If
      End If
    Next
  End Sub

  ''' <summary>
  ''' Returns the value of the first entry, in enumeration order, whose key occurs anywhere in the
  ''' text, ignoring case. DBNull means no key matched, because "" is a valid value. The $
  ''' delimiters stop partial hits: "$traTargaRimorchio$" does not contain "$traTarga$".
  ''' </summary>
  Private Function cercaValori(testo As String, valori As Dictionary(Of String, String)) As Object
    For Each item In valori
      If testo.ToLower.Contains(item.Key.ToLower) Then
        Return item.Value
      End If
    Next

    Return DBNull.Value
  End Function

  ''' <summary>
  ''' The publish and view hooks are empty, so publishing or viewing leaves the filled document as
  ''' it is.
  ''' </summary>
  Public Sub fnFirstPublish(idDoc As Long) Implements clsDocGest.IPrintPublishViewWordDoc.fnFirstPublish

  End Sub

  Public Sub fnBeforeView(doc As ns.nsOffice.clsWordDoc) Implements clsDocGest.IPrintPublishViewWordDoc.fnBeforeView

  End Sub

  Public Sub fnSecondPublish(idDoc As Long) Implements clsDocGest.IPrintPublishViewWordDoc.fnSecondPublish

  End Sub
End Class
