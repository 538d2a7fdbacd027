' Stand-in for the maker's client framework "nsClient": the record edit form frmModelloMod (reads the record
' through RO, binds it to the controls named after its columns and to the grids named after its child tables,
' saves it through RO and shows the errors on the fields) and the user edit form frmMUsers.
Imports System.Windows.Forms
Imports nsControls
Imports nsServer
Imports nsServer.clsFunzioniCustom

Namespace nsClient

    Public Class frmModelloMod
        Inherits Form

        Public Class clsStato
            Public dati As ns.nsDB.clsDati
            ''' <summary>I parametri della form: un Dictionary(Of String, Object) senza maiuscole.</summary>
            Public parametro As Object
            Public tipoOperazione As enTipoOperazione
            Public nomeTabella As String
            Public id As Long
        End Class

        ''' <summary>L'esito di fnSalva: ok, altrimenti gli errori (anche quelli dei campi, mostrati in rosso).</summary>
        Public Class clsSalvaRis
            Public ok As Boolean
            Public ReadOnly lstErrori As New clsListaErrori
        End Class

        Public ReadOnly s As New clsStato
        Public ReadOnly tlsMenu As New ToolStrip With {.Dock = DockStyle.Bottom, .GripStyle = ToolStripGripStyle.Hidden}
        Private WithEvents bttNuovo As New ToolStripButton("Nuovo") With {.Name = "bttNuovo"}
        Private WithEvents bttSalva As New ToolStripButton("Salva") With {.Name = "bttSalva"}
        Private WithEvents bttChiudi As New ToolStripButton("Chiudi") With {.Name = "bttChiudi"}
        Private ris As clsInfoTabellaRis

        Public Sub New()
            tlsMenu.Items.AddRange({bttNuovo, bttSalva, bttChiudi})
            Controls.Add(tlsMenu)
            StartPosition = FormStartPosition.CenterParent
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            fnLoad()
        End Sub

        Protected Overridable Sub fnLoad()
            fnInitialize()
            fnCarica()
        End Sub

        Protected Overridable Sub fnInitialize()
        End Sub

        ''' <summary>Il record da RO (nuovo: con i default dei hook nei campi vuoti), poi fnAssocia.</summary>
        Private Sub fnCarica()
            Dim parametri = If(TryCast(s.parametro, Dictionary(Of String, Object)), New Dictionary(Of String, Object))
            s.dati = RO.infoTabella(s.nomeTabella, s.id, s.tipoOperazione, parametri, ris)
            If s.tipoOperazione = enTipoOperazione.Aggiungi Then
                For Each kv In ris.lstDefault.Where(Function(x) s.dati.dt.Columns.Contains(x.Key))
                    If s.dati.record(kv.Key).ToString = "" Then s.dati.record(kv.Key) = If(kv.Value, DBNull.Value)
                Next
            End If
            fnAssocia()
        End Sub

        ''' <summary>I controlli della form, senza entrare nei controlli nd.</summary>
        Private Iterator Function fnControlli(padre As Control) As IEnumerable(Of Control)
            For Each c As Control In padre.Controls
                Yield c
                If Not TypeOf c Is ndControlloSingolo AndAlso Not TypeOf c Is ndGriglia Then
                    For Each figlio In fnControlli(c)
                        Yield figlio
                    Next
                End If
            Next
        End Function

        ''' <summary>I controlli nd associati a una colonna del record.</summary>
        Private Function fnCampi() As IEnumerable(Of ndControlloSingolo)
            Return fnControlli(Me).OfType(Of ndControlloSingolo).Where(Function(c) s.dati.dt.Columns.Contains(c.ndNomeCampo)).ToList
        End Function

        Private Function fnGriglie() As IEnumerable(Of ndGriglia)
            Return fnControlli(Me).OfType(Of ndGriglia).Where(Function(g) s.dati.lstTabelleMolti.ContainsKey(g.Name)).ToList
        End Function

        ''' <summary>
        ''' Associa al record i controlli che hanno il nome di una sua colonna e alle righe di una tabella figlia la
        ''' griglia che ne ha il nome; blocca i campi di ris.blocchi e rende obbligatori quelli di ris.lstCampiObbligatori.
        ''' </summary>
        Protected Overridable Sub fnAssocia()
            For Each c In fnCampi()
                c.fnInitialize(s.dati)
                c.fnAssocia(s.dati, s.dati.nomeTabella, 0)
                c.ndObbligatorio = ris.lstCampiObbligatori.Contains(c.ndNomeCampo, StringComparer.OrdinalIgnoreCase)
                If ris.blocchi.ContainsKey(c.ndNomeCampo) Then c.fnBlocca(ris.blocchi(c.ndNomeCampo))
            Next
            For Each g In fnGriglie()
                ' Mono perde le righe scritte nella riga nuova della DataGridView: la griglia scrive in una riga vuota
                ' tenuta in fondo alla tabella, e il tasto Canc segna deleted le righe scelte.
                Dim dt = s.dati.lstTabelleMolti(g.Name).dt
                dt.Rows.Add()
                g.AllowUserToAddRows = False
                g.AllowUserToDeleteRows = False
                RemoveHandler g.ColumnAdded, AddressOf fnColonnaAggiunta
                AddHandler g.ColumnAdded, AddressOf fnColonnaAggiunta
                RemoveHandler g.KeyDown, AddressOf fnRigaEliminata
                AddHandler g.KeyDown, AddressOf fnRigaEliminata
                RemoveHandler g.CellValueChanged, AddressOf fnCellaModificata
                AddHandler g.CellValueChanged, AddressOf fnCellaModificata
                dt.DefaultView.RowFilter = "deleted = false"
                g.DataSource = dt.DefaultView
            Next
        End Sub

        ''' <summary>Le colonne di una griglia figlia: deleted nascosta, quelle di ris.blocchi in sola lettura.</summary>
        Private Sub fnColonnaAggiunta(sender As Object, e As DataGridViewColumnEventArgs)
            If e.Column.Name = "deleted" Then e.Column.Visible = False
            If ris.blocchi.ContainsKey(e.Column.Name) Then
                e.Column.ReadOnly = True
                e.Column.ToolTipText = ris.blocchi(e.Column.Name)
            End If
        End Sub

        ''' <summary>Scritta la riga vuota in fondo, se ne aggiunge un'altra.</summary>
        Private Sub fnCellaModificata(sender As Object, e As DataGridViewCellEventArgs)
            Dim g = CType(sender, DataGridView)
            If e.RowIndex = g.Rows.Count - 1 Then CType(g.DataSource, DataView).Table.Rows.Add()
        End Sub

        ''' <summary>Le righe figlie tolte dalla griglia (Canc) restano nei dati segnate deleted (il server le cancella).</summary>
        Private Sub fnRigaEliminata(sender As Object, e As KeyEventArgs)
            Dim g = CType(sender, DataGridView)
            If e.KeyCode <> Keys.Delete OrElse g.IsCurrentCellInEditMode Then Return
            For Each r In g.SelectedRows.Cast(Of DataGridViewRow).Select(Function(x) CType(x.DataBoundItem, DataRowView).Row).ToList
                r("deleted") = True
            Next
            fnRigaVuota(g)
        End Sub

        ''' <summary>Se la riga vuota in fondo alla griglia è stata tolta (segnata deleted), ne aggiunge un'altra.</summary>
        Private Shared Sub fnRigaVuota(g As DataGridView)
            Dim dt = CType(g.DataSource, DataView).Table
            If CBool(dt.Rows(dt.Rows.Count - 1)("deleted")) Then dt.Rows.Add()
        End Sub

        ''' <summary>
        ''' Manda s.dati a RO. Gli errori tornano sui campi (rossi, con il messaggio) o sulle celle delle griglie; quelli
        ''' che non hanno un campo sulla form in un messaggio. Se è andato bene la form si chiude (DialogResult OK).
        ''' </summary>
        Public Overridable Function fnSalva() As clsSalvaRis
            Dim esito As New clsSalvaRis
            For Each g In fnGriglie()
                g.EndEdit()
                If g.IsCurrentRowDirty Then g.BindingContext(g.DataSource).EndCurrentEdit()
            Next
            Dim campi = fnCampi()
            For Each c In campi
                c.setErr(Nothing)
                If c.getErr.tipo Then esito.lstErrori.Add(s.dati.id, c.ndNomeCampo, c.getErr.messaggio, False)
            Next
            If esito.lstErrori.Count > 0 Then Return esito
            ' Una riga figlia vuota (la riga vuota in fondo alla griglia) non è un record.
            For Each r In s.dati.lstTabelleMolti.Values.SelectMany(Function(d) d.lstRecord).Where(Function(x) x.RowState = DataRowState.Added)
                If r.Table.Columns.Cast(Of DataColumn).All(Function(c) c.ColumnName = "id" OrElse c.ColumnName = "id_Padre" OrElse c.ColumnName = "deleted" OrElse r(c).Equals(If(c.DefaultValue, DBNull.Value))) Then r("deleted") = True
            Next
            For Each r In s.dati.lstTabelleMolti.Values.SelectMany(Function(d) d.lstRecord)
                r.ClearErrors()
            Next
            Dim parametri = If(TryCast(s.parametro, Dictionary(Of String, Object)), New Dictionary(Of String, Object))
            esito.lstErrori.AddRange(RO.salva(s.dati, s.tipoOperazione, parametri).lstCampiErrori)
            Dim altri As New List(Of String)
            For Each er In esito.lstErrori
                Dim c = If(er.id = s.dati.id, campi.FirstOrDefault(Function(x) String.Equals(x.ndNomeCampo, er.campo, StringComparison.OrdinalIgnoreCase)), Nothing)
                Dim riga = s.dati.lstTabelleMolti.Values.SelectMany(Function(d) d.lstRecord).FirstOrDefault(Function(r) CLng(r("id")) = er.id)
                If c IsNot Nothing Then
                    c.setErr(er.messaggio)
                ElseIf riga IsNot Nothing AndAlso er.campo IsNot Nothing AndAlso riga.Table.Columns.Contains(er.campo) Then
                    riga.SetColumnError(er.campo, er.messaggio)
                Else
                    altri.Add(If(er.campo Is Nothing, "", er.campo & ": ") & er.messaggio)
                End If
            Next
            If altri.Count > 0 Then app.msgBox(String.Join(vbCrLf, altri), enMsgType.info, enMsgButton.ok)
            esito.ok = esito.lstErrori.Count = 0
            If esito.ok Then DialogResult = DialogResult.OK
            ' Non salvato: la riga vuota torna in fondo alle griglie.
            If Not esito.ok Then fnGriglie().ToList.ForEach(AddressOf fnRigaVuota)
            Return esito
        End Function

        Private Sub bttNuovo_Click(sender As Object, e As EventArgs) Handles bttNuovo.Click
            s.tipoOperazione = enTipoOperazione.Aggiungi
            s.id = 0
            fnCarica()
        End Sub

        Private Sub bttSalva_Click(sender As Object, e As EventArgs) Handles bttSalva.Click
            fnSalva()
        End Sub

        Private Sub bttChiudi_Click(sender As Object, e As EventArgs) Handles bttChiudi.Click
            Close()
        End Sub
    End Class

    ''' <summary>La modifica di un utente (_users): nome, password, amministratore, programmatore; pnlCustom per il resto.</summary>
    Public Class frmMUsers
        Inherits frmModelloMod

        Public ReadOnly pnlCustom As New Panel

        Public Sub New()
            Text = "Utente"
            Dim pnlCampi As New Panel With {.Dock = DockStyle.Top, .Height = 112}
            Dim campi As ndControlloSingolo() = {New ndTextBox With {.Name = "username", .ndLblText = "Utente"},
                New ndTextBox With {.Name = "password", .ndLblText = "Password"},
                New ndCheckBox With {.Name = "isAdmin", .ndLblText = "Amministratore"},
                New ndCheckBox With {.Name = "isPrg", .ndLblText = "Programmatore"}}
            For i = 0 To campi.Length - 1
                campi(i).SetBounds(8, 6 + 26 * i, 400, 22)
            Next
            pnlCampi.Controls.AddRange(campi)
            Controls.AddRange({pnlCampi, pnlCustom})
            pnlCustom.Dock = DockStyle.Fill
            pnlCustom.BringToFront()
        End Sub
    End Class

End Namespace
