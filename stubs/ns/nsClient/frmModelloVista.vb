' Stand-in for the maker's client framework "nsClient": the list form frmModelloVista (a grid with filters and
' a menu that adds, edits, copies and deletes records, or picks one) and its parts tlsMenuVista, stsStatusVista
' and pnlFilterVista.
Imports System.Windows.Forms
Imports nsControls

Namespace nsClient

    Public Class frmModelloVista
        Inherits Form

        Public Class clsStato
            ''' <summary>Il parametro con cui la form è aperta.</summary>
            Public parametro As Object
            ''' <summary>Modo scelta: doppio clic o Invio su una riga ne mette l'id in idScelto e chiude.</summary>
            Public blnRicerca As Boolean
            ''' <summary>Filtro in più sulle righe (modo scelta).</summary>
            Public filtro As ns.iFilter
            Public idScelto As Long
        End Class

        Public ReadOnly s As New clsStato
        ''' <summary>La griglia data a fnInitializeControls.</summary>
        Public dgv As clsGriglia
        ''' <summary>La form di modifica dei record; Nothing: elenco di sola consultazione.</summary>
        Public frmModType As Type
        Public ndNomeTabella As String

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            fnInitialize()
        End Sub

        Protected Overridable Sub fnInitialize()
        End Sub

        ''' <summary>Collega la griglia, i filtri di pnl e i pulsanti di mnu.</summary>
        Public Sub fnInitializeControls(dgv As clsGriglia, pnl As pnlFilterVista, mnu As tlsMenuVista)
            Me.dgv = dgv
            For Each filtro In pnl.Controls.OfType(Of iCtlFilter)
                dgv.fnAggiungiFiltro(filtro)
            Next
            If s.filtro IsNot Nothing Then dgv.fnAggiungiFiltro(s.filtro)
            AddHandler dgv.evRigaScelta, Sub() If s.blnRicerca Then fnScegli() Else If frmModType IsNot Nothing Then fnMnuModificaClick()
            For Each b In {mnu.btnNuovo, mnu.btnModifica, mnu.btnDuplica, mnu.btnElimina}
                If frmModType Is Nothing Then b.Visible = False
            Next
            For Each b In {mnu.btnDocumenti, mnu.btnHelp, mnu.btnImporta, mnu.btnEsportaExcel, mnu.btnSalvaImpostazioni}
                b.Visible = False
            Next
            AddHandler mnu.btnNuovo.Click, Sub() fnMnuNuovoClick()
            AddHandler mnu.btnModifica.Click, Sub() fnMnuModificaClick()
            AddHandler mnu.btnDuplica.Click, Sub() fnMnuDuplicaClick()
            AddHandler mnu.btnElimina.Click, Sub() fnMnuEliminaClick()
            AddHandler mnu.btnStampa.Click, Sub() fnMnuStampaClick()
        End Sub

        ''' <summary>Modo scelta: la riga corrente è la scelta (idScelto) e la form si chiude.</summary>
        Public Sub fnScegli()
            s.idScelto = dgv.idSelezionato
            DialogResult = DialogResult.OK
        End Sub

        Protected Overridable Sub fnMnuNuovoClick()
            app.frm.fnApriFormMod_Aggiungi(ndNomeTabella, frmModType, Nothing, Me)
            dgv.fnRefresh()
        End Sub

        Private Sub fnMnuModificaClick()
            If dgv.drSelezionata Is Nothing Then Return
            app.frm.fnApriFormMod_Modifica(ndNomeTabella, dgv.idSelezionato, fnFrmModType(dgv.drSelezionata), , Nothing, Me)
            dgv.fnRefresh()
        End Sub

        ''' <summary>Un record nuovo copia del record corrente e delle sue righe figlie, letti dal database, tranne gli id.</summary>
        Private Sub fnMnuDuplicaClick()
            Dim dr = dgv.drSelezionata
            If dr Is Nothing Then Return
            app.frm.fnApriFormMod(ndNomeTabella, dgv.idSelezionato, fnFrmModType(dr), nsServer.clsFunzioniCustom.enTipoOperazione.Aggiungi, Nothing, Me)
            dgv.fnRefresh()
        End Sub

        ''' <summary>La form di modifica che Modifica e Duplica aprono per la riga dr: frmModType.</summary>
        Protected Overridable Function fnFrmModType(dr As DataRow) As Type
            Return frmModType
        End Function

        ''' <summary>Chiede conferma, elimina il record corrente con i hook del server e ne mostra gli errori.</summary>
        Protected Overridable Sub fnMnuEliminaClick()
            If dgv.drSelezionata Is Nothing Then Return
            If app.msgBox("Eliminare il record selezionato?", enMsgType.yesNo, enMsgButton.yesNo).button <> enMsgButton.yes Then Return
            Dim ris = RO.elimina(ndNomeTabella, dgv.idSelezionato)
            If ris.lstErrori.Count > 0 Then app.msgBox(String.Join(vbCrLf, ris.lstErrori.Select(Function(x) x.messaggio)), enMsgType.info, enMsgButton.ok)
            dgv.fnRefresh()
        End Sub

        ''' <summary>Il pulsante Stampa: nessuna azione qui, la form del programma la aggiunge.</summary>
        Protected Overridable Sub fnMnuStampaClick()
        End Sub
    End Class

    Public Class tlsMenuVista
        Inherits ToolStrip

        Public ReadOnly btnDocumenti As New ToolStripButton("Documenti"), btnHelp As New ToolStripButton("Help"),
            btnImporta As New ToolStripButton("Importa"), btnNuovo As New ToolStripButton("Nuovo"),
            btnModifica As New ToolStripButton("Modifica"), btnDuplica As New ToolStripButton("Duplica"),
            btnElimina As New ToolStripButton("Elimina"), btnStampa As New ToolStripButton("Stampa"),
            btnEsportaExcel As New ToolStripButton("Excel"), btnSalvaImpostazioni As New ToolStripButton("Salva impostazioni")

        Public Sub New()
            MyBase.New()
            Items.AddRange({btnDocumenti, btnHelp, btnImporta, btnNuovo, btnModifica, btnDuplica, btnElimina, btnStampa, btnEsportaExcel, btnSalvaImpostazioni})
        End Sub
    End Class

    Public Class stsStatusVista
        Inherits StatusStrip

        Public ReadOnly lblConnesso As New ToolStripStatusLabel

        Public Sub New()
            MyBase.New()
            Items.Add(lblConnesso)
        End Sub
    End Class

    Public Class pnlFilterVista
        Inherits Panel
    End Class

End Namespace
