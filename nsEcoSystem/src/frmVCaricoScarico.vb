Partial Public Class frmVCaricoScarico
    Inherits frmModelloVista

#Region " Campi "
    ''' <summary>
    ''' Declared WithEvents so that dgv_evDataChanged can handle the grid's data changes. It is set
    ''' in fnInitialize before any other step uses it.
    ''' </summary>
    Private WithEvents dgv As nsControls.clsGriglia
#End Region

#Region " Metodi dello sviluppatore "
    Protected Overrides Sub fnInitialize()
        ' The grid is built from the designer's dgvControl, and every later step in this method
        ' works on it.
        dgv = ns._Modulo.ui.BuildUp(Of nsControls.ndGriglia)(Me.dgvControl).p
        ' fnFrmModType falls back to this form for every tipoRecord other than 1.
        frmModType = GetType(frmMCaricoScarico)

        ' tipoRecord is in the column list because fnFrmModType reads it from the selected row to
        ' pick the edit form.
        dgv.ndDataSource = New nsControls.clsDataSourceSQL(nsClient.modAvvio.db, "select id, tipoRecord, dataRegistrazione, nRegistrazione, nFormulario, dataFormulario, cer, descrizioneCer, quantitaKg, quantitaKgVerificato, proRagioneSociale, desRagioneSociale, traRagioneSociale from formulari", 1000)

        ndNomeTabella = "formulari"
        fnInitializeControls(Me.dgv, Me.pnl, Me.mnu)
        dgv.fnInitialize(True)
        ' The sort is set before the first refresh, so the rows first load already ordered by
        ' registration date.
        dgv.setOrderBy(False, "dataRegistrazione")
        dgv.fnRefresh()
    End Sub

    ''' <summary>
    ''' Asks for carico, recupero or scarico and opens frmMCaricoScarico (frmMRecupero for a
    ''' recupero) on a new record of that tipoRecord; annulla opens nothing.
    ''' </summary>
    Protected Overrides Sub fnMnuNuovoClick()
        Dim f As New frmScegliCaricoScarico
        f.ShowDialog()

        ' With the case-insensitive comparer, the edit side finds "tipoRecord" whatever casing it
        ' uses for the key.
        Dim hParameters As New Dictionary(Of String, Object)(New ns.ndGen.clsCaseInsensitiveEqualityComparer)
        Select Case f.ndScelta
            Case frmScegliCaricoScarico.enScelta.carico
                hParameters.Add("tipoRecord", 0)
            Case frmScegliCaricoScarico.enScelta.recupero
                hParameters.Add("tipoRecord", 1)
            Case frmScegliCaricoScarico.enScelta.scarico
                hParameters.Add("tipoRecord", 2)
            Case Else
                ' Any choice other than the three record types leaves the method without opening a
                ' form or refreshing the grid.
                Exit Sub
        End Select

        app.frm.fnApriFormMod_Aggiungi("formulari", If(hParameters("tipoRecord") = 1, GetType(frmMRecupero), GetType(frmMCaricoScarico)), hParameters, Me)
        dgv.fnRefresh()
    End Sub

    ''' <summary>
    ''' Prints the selected formulario into the formulario.docx template; with no row selected it says so.
    ''' </summary>
    Protected Overrides Sub fnMnuStampaClick()
        If dgv.idSelezionato = 0 Then
            app.msgBox("Selezionare il formulario da stampare", enMsgType.info, enMsgButton.ok)
            Exit Sub
        End If
        app.doc.fnStampa(New clsStampaFormulario(dgv.idSelezionato), "formulario.docx")
    End Sub

    ''' <summary>
    ''' Modifica and Duplica open a recupero (tipoRecord 1) in frmMRecupero.
    ''' </summary>
    Protected Overrides Function fnFrmModType(ByVal dr As DataRow) As Type
        If dr("tipoRecord") = 1 Then Return GetType(frmMRecupero)
        Return frmModType
    End Function
#End Region

#Region " Gestione eventi "
    Private Sub dgv_evDataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.evDataChanged
        ' The label is recomputed from the grid on every data change, so after a refresh or filter
        ' it shows the number of listed operations.
        lblNOperazioni.Text = dgv.fnCount.ToString
    End Sub
#End Region

    Private Sub btnAggiorna_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiorna.Click
        ' The startup form is passed to aggiorna, so the update works from that form.
        modFunzioni.aggiorna(My.Forms.frmAvvio)
    End Sub

End Class
