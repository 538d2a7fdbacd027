' Stand-in for the maker's framework "nsControls": the cached lookup list clsSourceControlList_OnlyValue, the
' current-user base clsUserInfo, clsDocGest with its print interface, and menuStripExt.
Imports System.Data.SqlClient
Imports System.Windows.Forms

Namespace nsControls

    ''' <summary>
    ''' Le righe di "select * from tabella" (per _list: solo quelle di nameList), lette al primo uso e di nuovo dopo
    ''' fnClear. La chiave è id, per le liste di _list code.
    ''' </summary>
    Public Class clsSourceControlList_OnlyValue
        Public ReadOnly ndChiave As String
        Private ReadOnly db As ns.nsDB.clsSqlDb, tabella As String, nameList As String
        Private dt As DataTable

        Public Sub New(db As ns.nsDB.clsSqlDb, tabella As String, Optional nameList As String = Nothing)
            Me.db = db
            Me.tabella = tabella
            Me.nameList = nameList
            ndChiave = If(nameList Is Nothing, "id", "code")
        End Sub

        Public ReadOnly Property ndDt As DataTable
            Get
                If dt Is Nothing Then
                    Dim cmd As New SqlCommand("select * from " & tabella)
                    If nameList IsNot Nothing Then
                        cmd.CommandText &= " where nameList=@nameList"
                        cmd.Parameters.AddWithValue("@nameList", nameList)
                    End If
                    dt = db.fnExeDT(cmd)
                End If
                Return dt
            End Get
        End Property

        Public Sub fnClear()
            dt = Nothing
        End Sub

        ''' <summary>Le righe in cui colonna vale valore (confronto come testo, senza maiuscole); x non ha effetto.</summary>
        Public Function fnFind(colonna As String, valore As Object, x As Object) As DataRow()
            Return ndDt.Rows.Cast(Of DataRow).Where(Function(r) String.Equals(Convert.ToString(r(colonna)), Convert.ToString(valore), StringComparison.OrdinalIgnoreCase)).ToArray
        End Function

        ''' <summary>La riga con chiave valore, Nothing se non c'è.</summary>
        Public Function fnRiga(valore As Object) As DataRow
            Return fnFind(ndChiave, valore, Nothing).FirstOrDefault
        End Function
    End Class

    ''' <summary>L'utente collegato: id e la sua riga di _users (dr), che ndCaricaDr legge.</summary>
    Public MustInherit Class clsUserInfo
        Public Property id As Long
        Public Property dr As DataRow

        Public MustOverride Sub ndCaricaDr()

        Public ReadOnly Property isAdmin As Boolean
            Get
                Return CBool(dr("isAdmin"))
            End Get
        End Property

        Public ReadOnly Property isPrg As Boolean
            Get
                Return CBool(dr("isPrg"))
            End Get
        End Property
    End Class

    Public Class clsDocGest
        ''' <summary>Chi stampa un modello Word: lo riempie, poi lo si salva e lo si mostra.</summary>
        Public Interface IPrintPublishViewWordDoc
            Sub fnFillTemplate(doc As ns.nsOffice.clsWordDoc)
            Sub fnFirstPublish(idDoc As Long)
            Sub fnBeforeView(doc As ns.nsOffice.clsWordDoc)
            Sub fnSecondPublish(idDoc As Long)
        End Interface
    End Class

    Public Class menuStripExt
        Inherits MenuStrip
    End Class

End Namespace
