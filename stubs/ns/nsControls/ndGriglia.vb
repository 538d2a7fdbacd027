' Stand-in for the maker's framework "nsControls": the list grid ndGriglia (a DataGridView) with its controller
' clsGriglia and the data sources clsDataSourceSQL (a query on a clsSqlDb) and clsDataSourceDT (a DataTable).
Imports System.Data.SqlClient
Imports System.Windows.Forms

Namespace nsControls

    Public MustInherit Class clsDataSource
        ''' <summary>Le righe che passano tutti i filtri, ordinate per orderBy ("" = senza ordine).</summary>
        Public MustOverride Function fnLeggi(filtri As IEnumerable(Of ns.iFilter), orderBy As String) As DataTable
    End Class

    ''' <summary>Le righe di sql (con i valori di setParameter) su db; maxRighe &lt;= 0: tutte.</summary>
    Public Class clsDataSourceSQL
        Inherits clsDataSource
        Private ReadOnly db As ns.nsDB.clsSqlDb, sql As String, maxRighe As Integer
        Private ReadOnly parametri As New Dictionary(Of String, Object)

        Public Sub New(db As ns.nsDB.clsSqlDb, sql As String, maxRighe As Integer)
            Me.db = db
            Me.sql = sql
            Me.maxRighe = maxRighe
        End Sub

        Public Sub setParameter(nome As String, valore As Object)
            parametri(nome) = valore
        End Sub

        Public Overrides Function fnLeggi(filtri As IEnumerable(Of ns.iFilter), orderBy As String) As DataTable
            Using cn = db.fnOpenCn, cmd As New SqlCommand("", cn)
                For Each p In parametri
                    cmd.Parameters.AddWithValue(p.Key, p.Value)
                Next
                Dim where = String.Join(" and ", filtri.Select(Function(f) f.fnWhere(cmd)).Where(Function(w) w <> "").ToArray)
                cmd.CommandText = "select * from (" & sql & ") Q" & If(where = "", "", " where " & where) & If(orderBy = "", "", " order by " & orderBy)
                Dim dt As New DataTable
                Dim da As New SqlDataAdapter(cmd)
                If maxRighe > 0 Then da.Fill(0, maxRighe, dt) Else da.Fill(dt)
                Return dt
            End Using
        End Function
    End Class

    ''' <summary>Le righe di una DataTable data con fnAssocia.</summary>
    Public Class clsDataSourceDT
        Inherits clsDataSource
        Private dt As DataTable

        Public Sub fnAssocia(dt As DataTable)
            Me.dt = dt
        End Sub

        Public Overrides Function fnLeggi(filtri As IEnumerable(Of ns.iFilter), orderBy As String) As DataTable
            Dim ris = dt.Clone
            For Each r In dt.Rows.Cast(Of DataRow).Where(Function(x) filtri.All(Function(f) f.fnVerifica(x)))
                ris.ImportRow(r)
            Next
            ris.DefaultView.Sort = orderBy
            Return ris.DefaultView.ToTable
        End Function
    End Class

    ''' <summary>La griglia; p è il suo clsGriglia. Le colonne id e id_* restano nascoste.</summary>
    Public Class ndGriglia
        Inherits DataGridView

        Public ReadOnly Property p As clsGriglia

        Public Sub New()
            p = New clsGriglia(Me)
        End Sub

        Protected Overrides Sub OnColumnAdded(e As DataGridViewColumnEventArgs)
            MyBase.OnColumnAdded(e)
            Dim nome = e.Column.Name
            If nome.Equals("id", StringComparison.OrdinalIgnoreCase) OrElse nome.StartsWith("id_", StringComparison.OrdinalIgnoreCase) Then e.Column.Visible = False
        End Sub

        ''' <summary>Invio sceglie la riga corrente (evRigaScelta).</summary>
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Enter AndAlso p.drSelezionata IsNot Nothing Then
                e.Handled = True
                p.fnScegli()
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnCellDoubleClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.RowIndex >= 0 Then p.fnScegli()
        End Sub
    End Class

    Public Class clsGriglia
        ''' <summary>Dopo ogni fnRefresh.</summary>
        Public Event evDataChanged(sender As Object, e As EventArgs)
        ''' <summary>Doppio clic su una riga o Invio: la riga scelta è drSelezionata.</summary>
        Public Event evRigaScelta(sender As Object, e As EventArgs)

        Public ReadOnly dgv As ndGriglia
        Public Property ndDataSource As clsDataSource
        ''' <summary>Le righe mostrate dall'ultimo fnRefresh.</summary>
        Public ReadOnly Property ndDt As DataTable
        Private orderBy As String = ""
        Private ReadOnly filtri As New List(Of ns.iFilter)

        Friend Sub New(dgv As ndGriglia)
            Me.dgv = dgv
        End Sub

        ''' <summary>Griglia di sola consultazione, una riga intera selezionata; l'argomento non ha effetto.</summary>
        Public Sub fnInitialize(Optional b As Boolean = False)
            dgv.ReadOnly = True
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = False
            dgv.MultiSelect = False
            dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
        End Sub

        ''' <summary>L'ordine dei prossimi fnRefresh; b non ha effetto.</summary>
        Public Sub setOrderBy(Optional b As Boolean = False, Optional colonna As String = "")
            orderBy = colonna
        End Sub

        ''' <summary>Un filtro in più sulle righe; un iCtlFilter ricarica la griglia a ogni sua modifica.</summary>
        Public Sub fnAggiungiFiltro(filtro As ns.iFilter)
            filtri.Add(filtro)
            If TypeOf filtro Is iCtlFilter Then AddHandler CType(filtro, iCtlFilter).evFiltroModificato, Sub(s, e) fnRefresh()
        End Sub

        ''' <summary>Rilegge le righe da ndDataSource con i filtri e l'ordine, le mostra e solleva evDataChanged.</summary>
        Public Sub fnRefresh()
            _ndDt = ndDataSource.fnLeggi(filtri, orderBy)
            dgv.DataSource = _ndDt
            RaiseEvent evDataChanged(Me, EventArgs.Empty)
        End Sub

        Public Function fnCount() As Integer
            Return If(_ndDt Is Nothing, 0, _ndDt.Rows.Count)
        End Function

        ''' <summary>La riga corrente, Nothing se non ce n'è.</summary>
        Public ReadOnly Property drSelezionata As DataRow
            Get
                Return TryCast(dgv.CurrentRow?.DataBoundItem, DataRowView)?.Row
            End Get
        End Property

        ''' <summary>L'id della riga corrente, 0 se non ce n'è.</summary>
        Public ReadOnly Property idSelezionato As Long
            Get
                Return If(drSelezionata Is Nothing, 0, CLng(drSelezionata("id")))
            End Get
        End Property

        Friend Sub fnScegli()
            RaiseEvent evRigaScelta(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
