Imports ns
Imports ns.ndEnum
Imports nsClient

Partial Public Class frmMCaricoScarico
    Inherits frmModelloMod

    Protected Overrides Sub fnInitialize()

        MyBase.fnInitialize()

        ' All four company fields take their entries from the same company list and show
        ' ragioneSociale.
        id_Aziende__Pro.setList(l.aziende, True, "ragioneSociale", Nothing, Nothing, False)
        id_Aziende__Des.setList(l.aziende, True, "ragioneSociale", Nothing, Nothing, False)
        id_Aziende__Tra.setList(l.aziende, True, "ragioneSociale", Nothing, Nothing, False)
        id_Aziende__Int.setList(l.aziende, True, "ragioneSociale", Nothing, Nothing, False)

        statoFisico.setList(ls.statoFisico, True, "value", Nothing, Nothing, "id", False, False)

        ' Only activity codes whose rda is R or D go into the destination list.
        Dim defr As clsFilter = New clsFilter(enFilterType.Equal, "rda", "R")
        Dim defd As clsFilter = New clsFilter(enFilterType.Equal, "rda", "D")
        Dim defor As clsFilterOr = New clsFilterOr(New iFilter() {defr, defd})

        codAttivitaDest.setList(l.attivitaImpiantiDestinazione, True, "codice", defor, Nothing, "rda,id", False, False)
        classePericolosita.setList(ls.classePericolosita, True, "value", Nothing, Nothing, "id", False, False)

        ' The format handlers read this row, so it has to be loaded before any company field is
        ' formatted.
        drDefaultValue = db.fnExeDR("Select * from defaultValue")

    End Sub

    Protected Overrides Sub fnAssocia()

        MyBase.fnAssocia()

        'Titolo della maschera
        '---------------------
        If s.dati.record("tipoRecord") = 0 Then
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
            ' Only tipoRecord 0 (load) and 2 (unload) are valid here. Any other value, 1 included,
            ' stops the form from opening.
            Throw New Exception("Caso non gestito")
        End If

        ' The CER change handler runs once by hand so that whatever it sets matches the record
        ' just bound, not the previous one.
        CER_evDataValueChanged(Me, New EventArgs)

        'posizionamento su "nFormulario"
        nFormulario.Select()

    End Sub

    ''' <summary>
    ''' On an unload (tipoRecord 2) the producer must be empty. It is shown with the ragioneSociale
    ''' from the defaultValue row, and any stored producer raises an error.
    ''' </summary>
    Private Sub id_Aziende__Pro_evBeforeVisualFormat(ByVal sender As Object, ByVal e As nsControls.ndControlloSingolo.beforeVisualFormatEventArgs) Handles id_Aziende__Pro.evBeforeVisualFormat

        If s.dati.record("tipoRecord") = 2 Then
            If IsDBNull(e.value) Then
                e.newValue = drDefaultValue("ragioneSociale")
            Else
                Throw New Exception("Il produttore dovrebbe essere NULL")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each company field brings its own address tab forward on entry. The names passed to
    ''' SelectTab must match the tab page names.
    ''' </summary>
    Private Sub id_Aziende__Pro_evEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles id_Aziende__Pro.evEnter
        tabIndirizzi.SelectTab("produttore")
    End Sub

    ''' <summary>
    ''' This mirrors the producer rule for loads (tipoRecord 0): the recipient must be empty and
    ''' shows the default ragioneSociale instead.
    ''' </summary>
    Private Sub id_Aziende__Des_evBeforeVisualFormat(ByVal sender As Object, ByVal e As nsControls.ndControlloSingolo.beforeVisualFormatEventArgs) Handles id_Aziende__Des.evBeforeVisualFormat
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

    Private Sub id_Aziende__Pro_evIcoSfogliaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles id_Aziende__Pro.evIcoSfogliaClick
        Dim id As Long = app.frm.fnApriFormVista_Ricerca(GetType(frmVAziende), Nothing, Me)

        ' A result of 0 or less means no company was chosen, and every producer field is left as
        ' it was.
        If id > 0 Then
            Dim dr1 As DataRow = db.fnExeDR("select * from aziende where id=" & id)
            id_Aziende__Pro.setDataValue(id)
            proRagioneSociale.setDataValue(dr1("ragioneSociale"))
            proCodiceFiscale.setDataValue(dr1("codiceFiscale"))
            proAutAlbo.setDataValue(dr1("autAlbo"))
            proAutAlboData.setDataValue(dr1("autAlboData"))

            Dim filtro As clsFilter = New clsFilter(enFilterType.Equal, "id_Padre", id)
            ' Only the chosen company's sites are offered, because the filter is id_Padre =
            ' company id.
            Dim id_sede As Long = app.frm.fnApriFormVista_Ricerca(GetType(frmVAziende_Sedi), id, filtro, Me)

            Dim dr2 As DataRow = db.fnExeDR("select * from aziende_sedi where id=" & id_sede)

            ' No site row came back, so the address fields are blanked. Otherwise the previous
            ' company's address would stay next to the new company.
            If IsNothing(dr2) Then

                proIndirizzo.setDataValue("")
                proNCivico.setDataValue("")
                proCAP.setDataValue("")
                proComune.setDataValue("")
                proProvincia.setDataValue("")
                proIstatComune.setDataValue("")
                proIstatProvincia.setDataValue("")
            Else
                proIndirizzo.setDataValue(dr2("indirizzo"))
                proNCivico.setDataValue(dr2("nCivico"))
                proCAP.setDataValue(dr2("CAP"))
                proComune.setDataValue(dr2("comune"))
                proProvincia.setDataValue(dr2("provincia"))
                proIstatComune.setDataValue(dr2("istatComune"))
                proIstatProvincia.setDataValue(dr2("istatProvincia"))
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reads the stock of the CER without this record, then shows it with this record.
    ''' </summary>
    Private Sub CER_evDataValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CER.evDataValueChanged
        totSenzaQuestoRecord = ndGiacenza(s.dati.record("cer"), s.dati.id)
        fnMostraGiacenza()
    End Sub

    ''' <summary>
    ''' The verified kg, else the kg, of this record: added for a load (tipoRecord 0), subtracted otherwise.
    ''' </summary>
    Private Sub fnMostraGiacenza()
        Dim kg As Decimal = nvl(s.dati.record("quantitaKgVerificato"), nvl(s.dati.record("quantitaKg"), 0D))
        If s.dati.record("tipoRecord") <> 0 Then kg = -kg
        lblGiacenza.Text = (totSenzaQuestoRecord + kg).ToString & " Kg"
    End Sub

End Class
