' Stand-in for the maker's framework "nsControls": the single-value edit controls. ndControlloSingolo is a
' caption label (ndLblText, ndLblFont, ndLblWidth) beside an editor bound to one column of a clsDati row, with
' an optional browse button; ndTextBox, ndComboBox and ndCheckBox are its editors.
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms

Namespace nsControls

    ''' <summary>Da dove il controllo legge e dove scrive: la colonna nomeCampo della riga indiceRecord di dati.</summary>
    Public Class clsOrigineDati
        Public nomeCampo As String = ""
        Public dati As ns.nsDB.clsDati
        Public nomeTabella As String
        Public indiceRecord As Integer
    End Class

    Public Class clsStato
        Public ReadOnly origineDati As New clsOrigineDati
    End Class

    Public Class clsErrCampo
        Public tipo As Boolean
        Public messaggio As String
    End Class

    Public MustInherit Class ndControlloSingolo
        Inherits UserControl

        Public Class beforeVisualFormatEventArgs
            Inherits EventArgs
            ''' <summary>Il valore nella riga.</summary>
            Public ReadOnly value As Object
            ''' <summary>Se impostato, si mostra questo al posto di value.</summary>
            Public newValue As Object

            Public Sub New(value As Object)
                Me.value = value
            End Sub
        End Class

        Public Event evBeforeVisualFormat(sender As Object, e As beforeVisualFormatEventArgs)
        Public Event evDataValueChanged(sender As Object, e As EventArgs)
        Public Event evEnter(sender As Object, e As EventArgs)
        Public Event evIcoSfogliaClick(sender As Object, e As EventArgs)

        Public ReadOnly ndStato As New clsStato
        ''' <summary>Accettato, senza effetto: il valore si scrive sempre nella riga.</summary>
        Public ndAggAutomatico As Boolean

        Protected ReadOnly editor As Control
        Protected inMostra As Boolean
        ''' <summary>Il testo scritto non è un valore della colonna.</summary>
        Protected erroreValore As String
        Private ReadOnly lbl As New Label With {.Dock = DockStyle.Left, .Width = 150, .TextAlign = ContentAlignment.MiddleLeft}
        Private WithEvents btnSfoglia As New Button With {.Dock = DockStyle.Right, .Width = 24, .Text = "...", .Visible = False}
        Private ReadOnly tip As New ToolTip
        Private _sfoglia As Boolean, _obbligatorio As Boolean, erroreEsterno As String, motivoBlocco As String
        Private valoreLocale As Object = DBNull.Value

        Protected Sub New(editor As Control)
            Me.editor = editor
            editor.Dock = DockStyle.Fill
            Controls.Add(lbl)
            Controls.Add(btnSfoglia)
            Controls.Add(editor)
            editor.BringToFront()
            editor.TabIndex = 0
            btnSfoglia.TabIndex = 1
        End Sub

        Public Property ndLblText As String
            Get
                Return lbl.Text
            End Get
            Set(value As String)
                lbl.Text = value
            End Set
        End Property

        Public Property ndLblFont As Font
            Get
                Return lbl.Font
            End Get
            Set(value As Font)
                lbl.Font = value
            End Set
        End Property

        Public Property ndLblWidth As Integer
            Get
                Return lbl.Width
            End Get
            Set(value As Integer)
                lbl.Width = value
            End Set
        End Property

        Public Property ndSfoglia As Boolean
            Get
                Return _sfoglia
            End Get
            Set(value As Boolean)
                _sfoglia = value
                btnSfoglia.Visible = value
            End Set
        End Property

        ''' <summary>La colonna associata: ndStato.origineDati.nomeCampo, o Name se è vuoto.</summary>
        Public Property ndNomeCampo As String
            Get
                Return If(String.IsNullOrEmpty(ndStato.origineDati.nomeCampo), Name, ndStato.origineDati.nomeCampo)
            End Get
            Set(value As String)
                ndStato.origineDati.nomeCampo = value
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return editor.Text
            End Get
            Set(value As String)
                editor.Text = value
            End Set
        End Property

        Public Sub fnInitialize(dati As ns.nsDB.clsDati)
            ndStato.origineDati.dati = dati
        End Sub

        ''' <summary>Associa il controllo alla riga indiceRecord di dati (nomeTabella è la sua tabella) e ne mostra il valore.</summary>
        Public Sub fnAssocia(dati As ns.nsDB.clsDati, nomeTabella As String, indiceRecord As Integer)
            With ndStato.origineDati
                .dati = dati
                .nomeTabella = nomeTabella
                .indiceRecord = indiceRecord
            End With
            setValoriIniziali()
        End Sub

        ''' <summary>Il valore ora nella riga diventa quello di partenza: mostrato, senza errori.</summary>
        Public Sub setValoriIniziali()
            erroreValore = Nothing
            erroreEsterno = Nothing
            fnMostra()
        End Sub

        ''' <summary>La riga associata; Nothing prima di fnAssocia.</summary>
        Public ReadOnly Property riga As DataRow
            Get
                With ndStato.origineDati
                    Return If(.dati Is Nothing OrElse .nomeTabella Is Nothing, Nothing, .dati.lstRecord(.indiceRecord))
                End With
            End Get
        End Property

        ''' <summary>Il valore della colonna associata (senza riga, l'ultimo scritto).</summary>
        Public Function getDataValue() As Object
            Return If(riga Is Nothing, valoreLocale, riga(ndNomeCampo))
        End Function

        ''' <summary>Scrive valore nella colonna associata, lo mostra e solleva evDataValueChanged se è cambiato.</summary>
        Public Sub setDataValue(valore As Object)
            fnScrivi(valore)
            fnMostra()
        End Sub

        ''' <summary>Scrive valore convertito al tipo della colonna ("" o Nothing: "" nelle colonne di testo, altrimenti DBNull).</summary>
        Protected Sub fnScrivi(valore As Object)
            erroreValore = Nothing
            erroreEsterno = Nothing
            Dim vecchio = getDataValue()
            If riga Is Nothing Then
                valoreLocale = If(valore, DBNull.Value)
            Else
                Dim tipo = riga.Table.Columns(ndNomeCampo).DataType
                If valore Is Nothing OrElse IsDBNull(valore) OrElse (TypeOf valore Is String AndAlso CStr(valore) = "") Then
                    riga(ndNomeCampo) = If(tipo Is GetType(String), "", DBNull.Value)
                Else
                    riga(ndNomeCampo) = Convert.ChangeType(valore, tipo, CultureInfo.InvariantCulture)
                End If
            End If
            If Not Equals(vecchio, getDataValue()) Then RaiseEvent evDataValueChanged(Me, EventArgs.Empty)
            fnAggiornaAspetto()
        End Sub

        ''' <summary>Mostra il valore della riga, o il newValue dato da evBeforeVisualFormat.</summary>
        Protected Sub fnMostra()
            Dim v = getDataValue()
            Dim e As New beforeVisualFormatEventArgs(v)
            If riga IsNot Nothing Then RaiseEvent evBeforeVisualFormat(Me, e)
            inMostra = True
            Try
                fnMostraValore(If(e.newValue, v), e.newValue IsNot Nothing)
            Finally
                inMostra = False
            End Try
            fnAggiornaAspetto()
        End Sub

        ''' <summary>Mette valore nell'editor; sostituito: viene da evBeforeVisualFormat e si mostra così com'è.</summary>
        Protected MustOverride Sub fnMostraValore(valore As Object, sostituito As Boolean)

        ''' <summary>Editor modificabile o no (campo bloccato, digitazione non consentita).</summary>
        Protected MustOverride Sub fnImpostaModificabile(modificabile As Boolean)

        Public Property ndObbligatorio As Boolean
            Get
                Return _obbligatorio
            End Get
            Set(value As Boolean)
                _obbligatorio = value
                fnAggiornaAspetto()
            End Set
        End Property

        ''' <summary>L'errore del campo: valore non valido, errore dato con setErr, o campo obbligatorio vuoto.</summary>
        Public Function getErr() As clsErrCampo
            Dim v = getDataValue()
            Dim vuoto = v Is Nothing OrElse IsDBNull(v) OrElse v.ToString = ""
            Dim messaggio = If(erroreValore, If(erroreEsterno, If(_obbligatorio AndAlso vuoto, "Campo obbligatorio", Nothing)))
            Return New clsErrCampo With {.tipo = messaggio IsNot Nothing, .messaggio = messaggio}
        End Function

        ''' <summary>Segna il campo in errore con messaggio (Nothing lo toglie); lo toglie anche la prossima modifica.</summary>
        Public Sub setErr(messaggio As String)
            erroreEsterno = messaggio
            fnAggiornaAspetto()
        End Sub

        ''' <summary>Blocca il campo (sola lettura, browse disattivato) con il motivo come tooltip.</summary>
        Public Sub fnBlocca(motivo As String)
            motivoBlocco = If(motivo, "")
            fnAggiornaAspetto()
        End Sub

        Public ReadOnly Property ndBloccato As Boolean
            Get
                Return motivoBlocco IsNot Nothing
            End Get
        End Property

        ''' <summary>Rosso con il messaggio come tooltip se c'è un errore; il motivo del blocco come tooltip se bloccato.</summary>
        Public Sub fnAggiornaAspetto()
            Dim err = getErr()
            editor.BackColor = If(err.tipo, Color.LightCoral, Color.Empty)
            tip.SetToolTip(editor, If(err.messaggio, motivoBlocco))
            btnSfoglia.Enabled = Not ndBloccato
            fnImpostaModificabile(Not ndBloccato)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            MyBase.OnEnter(e)
            RaiseEvent evEnter(Me, e)
        End Sub

        Private Sub btnSfoglia_Click(sender As Object, e As EventArgs) Handles btnSfoglia.Click
            RaiseEvent evIcoSfogliaClick(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ndTextBox
        Inherits ndControlloSingolo

        Private Shared ReadOnly it As CultureInfo = CultureInfo.GetCultureInfo("it-IT")
        Private WithEvents txt As TextBox
        Private _digitazione As Boolean = True
        Private lista As clsSourceControlList_OnlyValue, colonnaVisualizzata As String, filtro As ns.iFilter

        Public Sub New()
            MyBase.New(New TextBox)
            txt = CType(editor, TextBox)
        End Sub

        Public Property ndTextAlign As HorizontalAlignment
            Get
                Return txt.TextAlign
            End Get
            Set(value As HorizontalAlignment)
                txt.TextAlign = value
            End Set
        End Property

        Public Property ndMultiLine As Boolean
            Get
                Return txt.Multiline
            End Get
            Set(value As Boolean)
                txt.Multiline = value
                txt.ScrollBars = If(value, ScrollBars.Vertical, ScrollBars.None)
            End Set
        End Property

        Public Property ndDigitazioneConsentita As Boolean
            Get
                Return _digitazione
            End Get
            Set(value As Boolean)
                _digitazione = value
                fnAggiornaAspetto()
            End Set
        End Property

        ''' <summary>
        ''' Il campo tiene la chiave di lista (id, o code per le liste di _list) e mostra colonnaVisualizzata; si può
        ''' digitare solo un valore di colonnaVisualizzata tra le righe che passano filtro. Gli argomenti Boolean e x
        ''' non hanno effetto.
        ''' </summary>
        Public Sub setList(lista As clsSourceControlList_OnlyValue, b As Boolean, colonnaVisualizzata As String, filtro As ns.iFilter, x As Object, b2 As Boolean)
            Me.lista = lista
            Me.colonnaVisualizzata = colonnaVisualizzata
            Me.filtro = filtro
            If riga IsNot Nothing Then fnMostra()
        End Sub

        Protected Overrides Sub fnMostraValore(valore As Object, sostituito As Boolean)
            If Not sostituito AndAlso lista IsNot Nothing Then
                Dim r = lista.fnRiga(valore)
                If r IsNot Nothing Then valore = r(colonnaVisualizzata)
            End If
            If valore Is Nothing OrElse IsDBNull(valore) Then
                txt.Text = ""
            ElseIf TypeOf valore Is Date Then
                txt.Text = CDate(valore).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            ElseIf TypeOf valore Is Decimal OrElse TypeOf valore Is Double OrElse TypeOf valore Is Single Then
                txt.Text = CDec(valore).ToString("0.###", it)
            Else
                txt.Text = Convert.ToString(valore)
            End If
        End Sub

        Protected Overrides Sub fnImpostaModificabile(modificabile As Boolean)
            txt.ReadOnly = Not (modificabile AndAlso _digitazione)
        End Sub

        ''' <summary>Ciò che si digita va subito nella riga (come .Text = ...); un valore non valido segna il campo in errore.</summary>
        Private Sub txt_TextChanged(sender As Object, e As EventArgs) Handles txt.TextChanged
            If inMostra Then Return
            Dim valore As Object = Nothing
            If fnLeggiTesto(txt.Text, valore) Then
                fnScrivi(valore)
            Else
                erroreValore = "Valore non valido"
                fnAggiornaAspetto()
            End If
        End Sub

        ''' <summary>All'uscita il valore si mostra formattato.</summary>
        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            If erroreValore Is Nothing Then fnMostra()
        End Sub

        ''' <summary>Il testo come valore del tipo della colonna (date gg/mm/aaaa, decimali con "," o ".").</summary>
        Private Function fnLeggiTesto(testo As String, ByRef valore As Object) As Boolean
            If testo = "" Then
                valore = DBNull.Value
                Return True
            End If
            If lista IsNot Nothing Then
                Dim r = lista.ndDt.Rows.Cast(Of DataRow).FirstOrDefault(
                    Function(x) String.Equals(Convert.ToString(x(colonnaVisualizzata)), testo, StringComparison.OrdinalIgnoreCase) AndAlso (filtro Is Nothing OrElse filtro.fnVerifica(x)))
                If r IsNot Nothing Then valore = r(lista.ndChiave)
                Return r IsNot Nothing
            End If
            Dim tipo = If(riga Is Nothing, GetType(String), riga.Table.Columns(ndNomeCampo).DataType)
            Try
                Select Case Type.GetTypeCode(tipo)
                    Case TypeCode.DateTime
                        valore = Date.Parse(testo, it)
                    Case TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                        valore = Convert.ChangeType(Decimal.Parse(testo.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture), tipo)
                    Case Else
                        valore = Convert.ChangeType(testo, tipo, CultureInfo.InvariantCulture)
                End Select
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

    Public Class ndComboBox
        Inherits ndControlloSingolo

        Private WithEvents cmb As ComboBox
        Private righe As New List(Of DataRow), chiave As String

        Public Sub New()
            MyBase.New(New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList})
            cmb = CType(editor, ComboBox)
        End Sub

        ''' <summary>
        ''' Le voci sono le righe di lista che passano filtro, ordinate per orderBy, mostrate con colonnaVisualizzata; il
        ''' campo tiene la chiave (id, o code per le liste di _list). Gli argomenti Boolean e x non hanno effetto.
        ''' </summary>
        Public Sub setList(lista As clsSourceControlList_OnlyValue, b As Boolean, colonnaVisualizzata As String, filtro As ns.iFilter, x As Object, orderBy As String, b2 As Boolean, b3 As Boolean)
            chiave = lista.ndChiave
            righe = New DataView(lista.ndDt, "", orderBy, DataViewRowState.CurrentRows).Cast(Of DataRowView).Select(Function(v) v.Row).
                Where(Function(r) filtro Is Nothing OrElse filtro.fnVerifica(r)).ToList
            inMostra = True
            cmb.Items.Clear()
            cmb.Items.AddRange(righe.Select(Function(r) CObj(Convert.ToString(r(colonnaVisualizzata)))).ToArray)
            inMostra = False
            If riga IsNot Nothing Then fnMostra()
        End Sub

        ''' <summary>Seleziona la voce con chiave valore (un newValue di evBeforeVisualFormat non ha effetto).</summary>
        Protected Overrides Sub fnMostraValore(valore As Object, sostituito As Boolean)
            cmb.SelectedIndex = righe.FindIndex(Function(r) String.Equals(Convert.ToString(r(chiave)), Convert.ToString(valore)))
        End Sub

        Protected Overrides Sub fnImpostaModificabile(modificabile As Boolean)
            cmb.Enabled = modificabile
        End Sub

        Private Sub cmb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb.SelectedIndexChanged
            If Not inMostra AndAlso cmb.SelectedIndex >= 0 Then fnScrivi(righe(cmb.SelectedIndex)(chiave))
        End Sub
    End Class

    ''' <summary>Casella associata a una colonna bit (DBNull si mostra non spuntata).</summary>
    Public Class ndCheckBox
        Inherits ndControlloSingolo

        Private WithEvents chk As CheckBox

        Public Sub New()
            MyBase.New(New CheckBox)
            chk = CType(editor, CheckBox)
        End Sub

        Public Property value As CheckState
            Get
                Return chk.CheckState
            End Get
            Set(stato As CheckState)
                chk.CheckState = stato
            End Set
        End Property

        Protected Overrides Sub fnMostraValore(valore As Object, sostituito As Boolean)
            chk.Checked = Not (valore Is Nothing OrElse IsDBNull(valore)) AndAlso CBool(valore)
        End Sub

        Protected Overrides Sub fnImpostaModificabile(modificabile As Boolean)
            chk.Enabled = modificabile
        End Sub

        Private Sub chk_CheckedChanged(sender As Object, e As EventArgs) Handles chk.CheckedChanged
            If Not inMostra Then fnScrivi(chk.Checked)
        End Sub
    End Class

End Namespace
