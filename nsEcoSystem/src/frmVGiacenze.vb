' Shows stock totals per cer code in a grid; fnInitialize builds it from dgvControl, sets its SQL
' source, links panel and menu, sorts by cer and loads it. Each data change updates the row-count
' label.
Partial Public Class frmVGiacenze
    Inherits frmModelloVista

#Region " Campi "
    Private WithEvents dgv As nsControls.clsGriglia
#End Region

#Region " Metodi dello sviluppatore "
    Protected Overrides Sub fnInitialize()
        'Creazione degli oggetti ad albero e inizializzazione
        dgv = ns._Modulo.ui.BuildUp(Of nsControls.ndGriglia)(Me.dgvControl).p
        frmModType = Nothing


        ' Adds type-0 records and subtracts other types, preferring the verified weight, then adds
        ' corrections; e.g. 100 in, 28 verified out, -2 corrected gives 70.
        dgv.ndDataSource = New nsControls.clsDataSourceSQL(nsClient.modAvvio.db, "select cer,sum(tot) tot from (select cer,sum((case tipoRecord when 0 then 1 else -1 end) * (case when quantitaKgVerificato is not null then quantitaKgVerificato else quantitaKg end)) as tot from vRegistroCS where cer<>'' group by cer union all select cer,sum(quantitaKg) from correzioniGiacenze group by cer) T group by cer", 1000)

        ndNomeTabella = "formulari"
        fnInitializeControls(Me.dgv, Me.pnl, Me.mnu)
        dgv.fnInitialize(True)
        dgv.setOrderBy(False, "cer")
        dgv.fnRefresh()
    End Sub
#End Region

#Region " Gestione eventi "
    Private Sub dgv_evDataChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgv.evDataChanged
        lblNOperazioni.Text = dgv.fnCount.ToString
    End Sub
#End Region

    Private Sub btnAggiorna_Click(sender As System.Object, e As System.EventArgs) Handles btnAggiorna.Click
        modFunzioni.aggiorna(My.Forms.frmAvvio)
    End Sub

End Class
