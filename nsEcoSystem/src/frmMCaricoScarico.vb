' Form for editing a waste load or unload record. fnInitialize fills the lookup lists and reads
' the default values row. fnAssocia then sets the title from tipoRecord and computes the first
' stock label. The company, municipality and CER pickers open search forms and copy the chosen
' row's columns into text boxes found by name, so control names must follow the prefix scheme. The
' stock without this record is kept in totSenzaQuestoRecord: it is refreshed when CER changes and
' is added to this record's quantity whenever a quantity changes.
Imports ns
Imports ns.ndEnum
Imports nsClient

Partial Public Class frmMCaricoScarico
    Inherits frmModelloMod

    Protected Overrides Sub fnInitialize()

        MyBase.fnInitialize()

        ' The four company fields share the same list from l.aziende, each shown by
        ' ragioneSociale.
        id_Aziende__Pro.setList(l.aziende, True, "ragioneSociale", Nothing, Nothing, False)
        id_Aziende__Des.setList(l.aziende, True, "ragioneSociale", Nothing, Nothing, False)
        id_Aziende__Tra.setList(l.aziende, True, "ragioneSociale", Nothing, Nothing, False)
        id_Aziende__Int.setList(l.aziende, True, "ragioneSociale", Nothing, Nothing, False)

        statoFisico.setList(ls.statoFisico, True, "value", Nothing, Nothing, "id", False, False)

        ' codAttivitaDest offers only activities whose rda is R or D; the two equality filters are
        ' joined with OR.
        Dim defr As clsFilter = New clsFilter(enFilterType.Equal, "rda", "R")
        Dim defd As clsFilter = New clsFilter(enFilterType.Equal, "rda", "D")
        Dim defor As clsFilterOr = New clsFilterOr(New iFilter() {defr, defd})

        codAttivitaDest.setList(l.attivitaImpiantiDestinazione, True, "codice", defor, Nothing, "rda,id", False, False)
        classePericolosita.setList(ls.classePericolosita, True, "value", Nothing, Nothing, "id", False, False)

        ' Kept for the life of the form, because the before-visual-format handlers read its
        ' ragioneSociale to show the empty producer or recipient.
        drDefaultValue = db.fnExeDR("Select * from defaultValue")

    End Sub

    Protected Overrides Sub fnAssocia()

        MyBase.fnAssocia()

        'Titolo della maschera
        '---------------------
        If s.dati.record("tipoRecord") = 0 Then
            ' tipoRecord 0 is a load, so the unload-only stringaCarico column is hidden.
            Me.Text = "Operazione di CARICO"

            'Nascondo le colonne di scarico
            '------------------------------
            stringaCarico.Visible = False

        ElseIf s.dati.record("tipoRecord") = 2 Then
            Me.Text = "Operazione di SCARICO"

            'Mostro le colonne di scarico
            '----------------------------
            stringaCarico.Visible = True
        Else
            ' Any tipoRecord other than 0 and 2 raises an exception here, before the stock label
            ' is computed.
            Throw New Exception("Caso non gestito")
        End If

        ' Called directly so that totSenzaQuestoRecord and lblGiacenza are filled for the record
        ' as loaded, before any edit raises the event.
        CER_evDataValueChanged(Me, New EventArgs)

        'posizionamento su "nFormulario"
        nFormulario.Select()

    End Sub

    Private Sub id_Aziende__Pro_evBeforeVisualFormat(ByVal sender As Object, ByVal e As nsControls.ndControlloSingolo.beforeVisualFormatEventArgs) Handles id_Aziende__Pro.evBeforeVisualFormat

        ' On an unload the stored producer must be empty, and the default row's name is shown in
        ' its place; a stored producer raises an exception.
        If s.dati.record("tipoRecord") = 2 Then
            If IsDBNull(e.value) Then
                e.newValue = drDefaultValue("ragioneSociale")
            Else
                Throw New Exception("Il produttore dovrebbe essere NULL")
            End If
        End If

    End Sub

    Private Sub id_Aziende__Pro_evEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles id_Aziende__Pro.evEnter
        ' Entering a company field brings forward the address tab of the same role.
        tabIndirizzi.SelectTab("produttore")
    End Sub

    Private Sub id_Aziende__Des_evBeforeVisualFormat(ByVal sender As Object, ByVal e As nsControls.ndControlloSingolo.beforeVisualFormatEventArgs) Handles id_Aziende__Des.evBeforeVisualFormat
        ' Mirror of the producer case: on a load the recipient must be empty and shows the default
        ' name.
        If s.dati.record("tipoRecord") = 0 Then
            If IsDBNull(e.value) Then
                e.newValue = drDefaultValue("ragioneSociale")
            Else
                Throw New Exception("Il destinatario dovrebbe essere NULL")
            End If
        End If
    End Sub

    Private Sub id_Aziende__Des_evEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles id_Aziende__Des.evEnter
        tabIndirizzi.SelectTab("destinatario")
    End Sub

    Private Sub id_Aziende__Int_evEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles id_Aziende__Int.evEnter
        tabIndirizzi.SelectTab("intermediario")
    End Sub

    Private Sub id_Aziende__Tra_evEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles id_Aziende__Tra.evEnter
        tabIndirizzi.SelectTab("trasportatore")
    End Sub

    Private Sub id_Aziende_evIcoSfogliaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles id_Aziende__Pro.evIcoSfogliaClick, id_Aziende__Des.evIcoSfogliaClick, id_Aziende__Int.evIcoSfogliaClick, id_Aziende__Tra.evIcoSfogliaClick
        ' One routine serves all four fields and tells them apart by the sender's name.
        fnScegliAzienda(Me, sender)
    End Sub

    ''' <summary>
    ''' A company from frmVAziende, then one of its sites from frmVAziende_Sedi, into the fields of
    ''' the company field's prefix (id_Aziende__Pro: pro, __Des: des, __Int: int, __Tra: tra).
    ''' </summary>
    Friend Shared Sub fnScegliAzienda(ByVal f As frmModelloMod, ByVal ctl As nsControls.ndTextBox)
        Dim id As Long = app.frm.fnApriFormVista_Ricerca(GetType(frmVAziende), Nothing, f)

        ' A result of 0 or less means no company was chosen, and every field of the prefix is left
        ' as it was.
        If id > 0 Then
            ' Drops the 12 characters of "id_Aziende__", so id_Aziende__Tra gives "tra" and the
            ' target fields are traRagioneSociale, traCodiceFiscale and so on.
            Dim prefisso As String = ctl.Name.Substring(12).ToLower
            Dim dr1 As DataRow = db.fnExeDR("select * from aziende where id=" & id)
            ctl.setDataValue(id)
            For Each nome In {"RagioneSociale", "CodiceFiscale", "AutAlbo", "AutAlboData"}
                fnCampo(f, prefisso & nome).setDataValue(dr1(nome))
            Next

            Dim filtro As clsFilter = New clsFilter(enFilterType.Equal, "id_Padre", id)
            ' The site search is limited to sites whose id_Padre is the chosen company.
            Dim id_sede As Long = app.frm.fnApriFormVista_Ricerca(GetType(frmVAziende_Sedi), id, filtro, f)

            Dim dr2 As DataRow = db.fnExeDR("select * from aziende_sedi where id=" & id_sede)

            For Each nome In {"Indirizzo", "NCivico", "CAP", "Comune", "Provincia", "IstatComune", "IstatProvincia"}
                ' When no site row comes back, dr2 is Nothing and every address field of the
                ' prefix is blanked, so the previous company's address is not left behind.
                fnCampo(f, prefisso & nome).setDataValue(If(IsNothing(dr2), "", dr2(nome)))
            Next
        End If
    End Sub

    Private Shared Function fnCampo(ByVal f As frmModelloMod, ByVal nome As String) As nsControls.ndTextBox
        ' Searches nested containers too and takes the first match; a name with no control makes
        ' the index fail, so each prefix needs every field its callers list.
        Return f.Controls.Find(nome, True)(0)
    End Function

    ''' <summary>
    ''' A municipality from frmVComuni into the CAP's prefix fields, its frazione as the address.
    ''' </summary>
    Private Sub CAP_evIcoSfogliaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles proCAP.evIcoSfogliaClick, desCAP.evIcoSfogliaClick, intCAP.evIcoSfogliaClick, traCAP.evIcoSfogliaClick
        Dim result As Long = app.frm.fnApriFormVista_Ricerca(GetType(frmVComuni), Nothing, Me)
        If result > 0 Then
            ' proCAP gives "pro", the same prefix the company fields use.
            Dim prefisso As String = sender.Name.Substring(0, 3)
            ' The row comes from the cached l.comuni list, not from a new query, and the first
            ' match for the id is used.
            Dim r As DataRow = l.comuni.fnFind("id", result.ToString, Nothing)(0)
            For Each nome In {"CAP", "Comune", "Provincia", "IstatComune", "IstatProvincia"}
                fnCampo(Me, prefisso & nome).setDataValue(r(nome))
            Next
            fnCampo(Me, prefisso & "Indirizzo").setDataValue(r("frazione"))
        End If
    End Sub

    Private Sub CER_evIcoSfogliaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CER.evIcoSfogliaClick
        fnScegliCER(Me)
    End Sub

    ''' <summary>
    ''' A CER from frmVCER into CER and descrizioneCER; the stock label follows through CER's change.
    ''' </summary>
    Friend Shared Sub fnScegliCER(ByVal f As frmModelloMod)
        Dim id As Long = app.frm.fnApriFormVista_Ricerca(GetType(frmVCER), Nothing, f)
        If id > 0 Then
            ' Looked up in the cached l.cer list by id; setting CER then raises its change event,
            ' which recomputes the stock.
            Dim r As DataRow = l.cer.fnFind("id", id.ToString, Nothing)(0)
            fnCampo(f, "CER").setDataValue(r("cer"))
            fnCampo(f, "descrizioneCER").setDataValue(r("descrizione"))
        End If
    End Sub

    ''' <summary>
    ''' The stock label follows the quantities without a new query.
    ''' </summary>
    Private Sub quantitaKg_evDataValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles quantitaKg.evDataValueChanged, quantitaKgVerificato.evDataValueChanged
        fnMostraGiacenza()
    End Sub

    ''' <summary>
    ''' Reads the stock of the CER without this record, then shows it with this record.
    ''' </summary>
    Private Sub CER_evDataValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CER.evDataValueChanged
        ' Reads the CER from the record rather than the text box, and passes this record's id so
        ' that its own quantity is not counted twice.
        totSenzaQuestoRecord = ndGiacenza(s.dati.record("cer"), s.dati.id)
        fnMostraGiacenza()
    End Sub

    ''' <summary>
    ''' The verified kg, else the kg, of this record: added for a load (tipoRecord 0), subtracted otherwise.
    ''' </summary>
    Private Sub fnMostraGiacenza()
        ' Example: totSenzaQuestoRecord 1000, quantitaKg 200, no verified kg and tipoRecord 2 give
        ' kg -200 and the label "800 Kg"; with tipoRecord 0 the label would read "1200 Kg".
        Dim kg As Decimal = nvl(s.dati.record("quantitaKgVerificato"), nvl(s.dati.record("quantitaKg"), 0D))
        If s.dati.record("tipoRecord") <> 0 Then kg = -kg
        lblGiacenza.Text = (totSenzaQuestoRecord + kg).ToString & " Kg"
    End Sub

End Class
