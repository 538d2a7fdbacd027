' Stand-in for the maker's framework: the row filters ns.iFilter, ns.clsFilter, ns.clsFilterOr with
' ns.ndEnum.enFilterType, and the list-form filter controls of nsControls (iCtlFilter, ndTextBoxFilter,
' ndAnnoFilter, clsFilterCustomEventArgs).
Imports System.Data.SqlClient
Imports System.Windows.Forms

Namespace ns.ndEnum
    Public Enum enFilterType
        Equal
    End Enum
End Namespace

Namespace ns

    ''' <summary>Una condizione sulle righe: come Where SQL (i valori diventano parametri di cmd) o verificata su una riga.</summary>
    Public Interface iFilter
        Function fnWhere(cmd As SqlCommand) As String
        Function fnVerifica(dr As DataRow) As Boolean
    End Interface

    ''' <summary>campo = valore (l'unico tipo usato è Equal).</summary>
    Public Class clsFilter
        Implements iFilter
        Private ReadOnly campo As String, valore As Object

        Public Sub New(tipo As ndEnum.enFilterType, campo As String, valore As Object)
            Me.campo = campo
            Me.valore = valore
        End Sub

        Public Function fnWhere(cmd As SqlCommand) As String Implements iFilter.fnWhere
            Dim nome = "@f" & cmd.Parameters.Count
            cmd.Parameters.AddWithValue(nome, valore)
            Return campo & "=" & nome
        End Function

        Public Function fnVerifica(dr As DataRow) As Boolean Implements iFilter.fnVerifica
            Return String.Equals(Convert.ToString(dr(campo)), Convert.ToString(valore), StringComparison.OrdinalIgnoreCase)
        End Function
    End Class

    ''' <summary>Vera quando almeno uno dei filtri lo è.</summary>
    Public Class clsFilterOr
        Implements iFilter
        Private ReadOnly filtri As iFilter()

        Public Sub New(filtri As iFilter())
            Me.filtri = filtri
        End Sub

        Public Function fnWhere(cmd As SqlCommand) As String Implements iFilter.fnWhere
            Return "(" & String.Join(" or ", filtri.Select(Function(f) f.fnWhere(cmd)).ToArray) & ")"
        End Function

        Public Function fnVerifica(dr As DataRow) As Boolean Implements iFilter.fnVerifica
            Return filtri.Any(Function(f) f.fnVerifica(dr))
        End Function
    End Class

End Namespace

Namespace nsControls

    ''' <summary>
    ''' Un filtro della form elenco. Con ndCustom il filtro non entra nel Where (fnWhere "", fnVerifica True) e
    ''' a ogni modifica solleva prima evFilterCustom; poi, sempre, evFiltroModificato (la griglia si ricarica).
    ''' </summary>
    Public Interface iCtlFilter
        Inherits ns.iFilter
        Property ndCustom As Boolean
        Event evFiltroModificato As EventHandler
    End Interface

    Public Class clsFilterCustomEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>Filtro di testo: ndNomeCampo LIKE '%testo%'.</summary>
    Public Class ndTextBoxFilter
        Inherits TextBox
        Implements iCtlFilter

        Public Enum enTipoFiltro
            [LIKE]
        End Enum

        Public Property ndNomeCampo As String
        Public Property ndTipoFiltro As enTipoFiltro
        Public Property ndCustom As Boolean Implements iCtlFilter.ndCustom
        Public Event evFiltroModificato As EventHandler Implements iCtlFilter.evFiltroModificato
        Public Event evFilterCustom(sender As iCtlFilter, e As clsFilterCustomEventArgs)

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If ndCustom Then RaiseEvent evFilterCustom(Me, New clsFilterCustomEventArgs)
            RaiseEvent evFiltroModificato(Me, EventArgs.Empty)
        End Sub

        Public Function fnWhere(cmd As SqlCommand) As String Implements ns.iFilter.fnWhere
            If ndCustom OrElse Text = "" Then Return ""
            Dim nome = "@f" & cmd.Parameters.Count
            cmd.Parameters.AddWithValue(nome, "%" & Text & "%")
            Return ndNomeCampo & " like " & nome
        End Function

        Public Function fnVerifica(dr As DataRow) As Boolean Implements ns.iFilter.fnVerifica
            Return ndCustom OrElse Convert.ToString(dr(ndNomeCampo)).IndexOf(Text, StringComparison.OrdinalIgnoreCase) >= 0
        End Function
    End Class

    ''' <summary>Filtro per anno: ndValue è l'anno scelto (Nothing finché non se ne sceglie uno).</summary>
    Public Class ndAnnoFilter
        Inherits UserControl
        Implements iCtlFilter

        Private WithEvents cmbAnno As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 80}

        Public Property ndNomeCampo As String
        Public Property ndCustom As Boolean Implements iCtlFilter.ndCustom
        Public Event evFiltroModificato As EventHandler Implements iCtlFilter.evFiltroModificato
        Public Event evFilterCustom(sender As iCtlFilter, e As clsFilterCustomEventArgs)

        Public Sub New()
            For anno = Now.Year To 2001 Step -1
                cmbAnno.Items.Add(anno)
            Next
            Controls.Add(cmbAnno)
        End Sub

        Public ReadOnly Property ndValue As Object
            Get
                Return cmbAnno.SelectedItem
            End Get
        End Property

        Private Sub cmbAnno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAnno.SelectedIndexChanged
            If ndCustom Then RaiseEvent evFilterCustom(Me, New clsFilterCustomEventArgs)
            RaiseEvent evFiltroModificato(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Il programma usa il filtro per anno solo con ndCustom: le righe le filtra il suo evFilterCustom.</summary>
        Public Function fnWhere(cmd As SqlCommand) As String Implements ns.iFilter.fnWhere
            Return ""
        End Function

        Public Function fnVerifica(dr As DataRow) As Boolean Implements ns.iFilter.fnVerifica
            Return True
        End Function
    End Class

End Namespace
