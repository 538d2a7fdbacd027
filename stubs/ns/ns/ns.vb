' Stand-in for the maker's framework "ns": the helper modules (_object, _string, _datatable, _Modulo),
' the extension methods and ndGen.clsCaseInsensitiveEqualityComparer that the program's files call.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Runtime.CompilerServices
Imports Microsoft.Practices.Unity

Namespace ns

    Public Module _object
        ''' <summary>predefinito quando valore è DBNull o Nothing, altrimenti valore.</summary>
        Public Function nvl(valore As Object, predefinito As Object) As Object
            If valore Is Nothing OrElse IsDBNull(valore) Then Return predefinito
            Return valore
        End Function
    End Module

    Public Module _string
        Public Function ndIsInList(valore As String, ignoraMaiuscole As Boolean, lista As String()) As Boolean
            Return lista.Contains(valore, If(ignoraMaiuscole, StringComparer.OrdinalIgnoreCase, StringComparer.Ordinal))
        End Function
    End Module

    Public Module _datatable
        ''' <summary>I valori della colonna come "(1,2)"; "" senza righe.</summary>
        Public Function ndToString(dt As DataTable, nomeColonna As String) As String
            If dt.Rows.Count = 0 Then Return ""
            Return "(" & String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r(nomeColonna).ToString)) & ")"
        End Function
    End Module

    Public Module _Modulo
        Public ui As IUnityContainer = New UnityContainer
    End Module

    Public Module modEstensioni
        ''' <summary>La lista come "(1,2,3)".</summary>
        <Extension>
        Public Function ndToString(lst As List(Of Long)) As String
            Return "(" & String.Join(",", lst) & ")"
        End Function

        <Extension>
        Public Function ndExeScalar(cmd As SqlCommand) As Object
            Return cmd.ExecuteScalar
        End Function

        ''' <summary>Esegue sql sulla connessione già aperta.</summary>
        <Extension>
        Public Function ndExeDT(cn As DbConnection, sql As String) As DataTable
            Using cmd = cn.CreateCommand
                cmd.CommandText = sql
                Dim dt As New DataTable
                dt.Load(cmd.ExecuteReader)
                Return dt
            End Using
        End Function
    End Module

End Namespace

Namespace ns.ndGen
    Public Class clsCaseInsensitiveEqualityComparer
        Implements IEqualityComparer(Of String)

        Public Overloads Function Equals(x As String, y As String) As Boolean Implements IEqualityComparer(Of String).Equals
            Return StringComparer.OrdinalIgnoreCase.Equals(x, y)
        End Function

        Public Overloads Function GetHashCode(s As String) As Integer Implements IEqualityComparer(Of String).GetHashCode
            Return StringComparer.OrdinalIgnoreCase.GetHashCode(s)
        End Function
    End Class
End Namespace
