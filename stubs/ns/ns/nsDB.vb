' Stand-in for the maker's framework "ns.nsDB": clsDati (one record of a table with its child tables),
' clsSqlDb (SQL Server access) and clsSqlRowInsert(Of T).
Imports System.Data.SqlClient
Imports ns.ndGen

Namespace ns.nsDB

    ''' <summary>Righe di un clsDati: Item oltre la fine dà Nothing.</summary>
    Public Class clsListaRecord
        Inherits List(Of DataRow)

        Default Public Shadows ReadOnly Property Item(i As Integer) As DataRow
            Get
                Return If(i < Count, MyBase.Item(i), Nothing)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Un record di nomeTabella (lstRecord(0), righe di dt) con le sue tabelle figlie. Le righe aggiunte a dt
    ''' entrano da sole in lstRecord; le righe figlie hanno la colonna Boolean "deleted".
    ''' </summary>
    Public Class clsDati
        Public ReadOnly nomeTabella As String
        Public ReadOnly dt As DataTable
        Public ReadOnly lstRecord As New clsListaRecord
        Public ReadOnly lstTabelleMolti As New Dictionary(Of String, clsDati)(New clsCaseInsensitiveEqualityComparer)

        Public Sub New(nomeTabella As String)
            Me.nomeTabella = nomeTabella
            dt = New DataTable(nomeTabella)
            AddHandler dt.RowChanged, Sub(s, e) If e.Action = DataRowAction.Add Then lstRecord.Add(e.Row)
        End Sub

        Public Property record(campo As String) As Object
            Get
                Return lstRecord(0)(campo)
            End Get
            Set(value As Object)
                lstRecord(0)(campo) = value
            End Set
        End Property

        Public ReadOnly Property record(indice As Integer) As DataRow
            Get
                Return lstRecord(indice)
            End Get
        End Property

        Public ReadOnly Property id As Long
            Get
                Return CLng(record("id"))
            End Get
        End Property

        ''' <summary>Le righe non segnate "deleted".</summary>
        Public ReadOnly Property lstRecordF As IEnumerable(Of DataRow)
            Get
                Return lstRecord.Where(Function(r) Not r.Table.Columns.Contains("deleted") OrElse Not CBool(r("deleted")))
            End Get
        End Property

        Public Function getColumnsInfo() As Dictionary(Of String, DataColumn)
            Dim tabella = If(lstRecord.Count > 0, lstRecord(0).Table, dt)
            Return tabella.Columns.Cast(Of DataColumn).ToDictionary(Function(c) c.ColumnName, New clsCaseInsensitiveEqualityComparer)
        End Function
    End Class

    Public Class clsSqlDb
        Public ReadOnly connectionString As String

        Public Sub New(connectionString As String)
            Me.connectionString = connectionString
        End Sub

        Public Function fnOpenCn() As SqlConnection
            Dim cn As New SqlConnection(connectionString)
            cn.Open()
            Return cn
        End Function

        ''' <summary>Esegue cmd sulla sua connessione (e transazione), o su una propria se non ne ha.</summary>
        Private Function fnEsegui(Of T)(cmd As SqlCommand, f As Func(Of SqlCommand, T)) As T
            If cmd.Connection IsNot Nothing Then Return f(cmd)
            Using cn = fnOpenCn()
                cmd.Connection = cn
                Try
                    Return f(cmd)
                Finally
                    cmd.Connection = Nothing
                End Try
            End Using
        End Function

        Public Function fnExeScalar(cmd As SqlCommand) As Object
            Return fnEsegui(cmd, Function(c) c.ExecuteScalar)
        End Function

        Public Function fnExeScalar(sql As String) As Object
            Return fnExeScalar(New SqlCommand(sql))
        End Function

        Public Function fnExeNonQuery(sql As String) As Integer
            Return fnEsegui(New SqlCommand(sql), Function(c) c.ExecuteNonQuery)
        End Function

        Public Function fnExeDT(cmd As SqlCommand) As DataTable
            Return fnEsegui(cmd, Function(c)
                                     Dim dt As New DataTable
                                     Call New SqlDataAdapter(c).Fill(dt)
                                     Return dt
                                 End Function)
        End Function

        Public Function fnExeDT(sql As String) As DataTable
            Return fnExeDT(New SqlCommand(sql))
        End Function

        ''' <summary>La prima riga, Nothing se non ce ne sono.</summary>
        Public Function fnExeDR(sql As String) As DataRow
            Return fnExeDT(sql).Rows.Cast(Of DataRow).FirstOrDefault
        End Function
    End Class

    ''' <summary>Inserisce righe in tabella nella transazione t: i valori di par restano tra un fnEsegui e l'altro.</summary>
    Public Class clsSqlRowInsert(Of T)
        Private ReadOnly tr As SqlTransaction, tabella As String, colonnaId As String
        Private ReadOnly valori As New Dictionary(Of String, Object)(New clsCaseInsensitiveEqualityComparer)

        Public Sub New(db As clsSqlDb, t As SqlTransaction, tabella As String, colonnaId As String)
            tr = t
            Me.tabella = tabella
            Me.colonnaId = colonnaId
        End Sub

        Public Property par(colonna As String) As Object
            Get
                Return valori(colonna)
            End Get
            Set(value As Object)
                valori(colonna) = value
            End Set
        End Property

        Public Sub fnEsegui(id As T)
            Dim colonne = {colonnaId}.Concat(valori.Keys).ToList
            Dim cmd As New SqlCommand("insert into " & tabella & " (" & String.Join(",", colonne) & ") values (" &
                                      String.Join(",", colonne.Select(Function(c, i) "@p" & i)) & ")", tr.Connection, tr)
            cmd.Parameters.AddWithValue("@p0", id)
            For i = 1 To colonne.Count - 1
                cmd.Parameters.AddWithValue("@p" & i, valori(colonne(i)))
            Next
            cmd.ExecuteNonQuery()
        End Sub
    End Class

End Namespace
