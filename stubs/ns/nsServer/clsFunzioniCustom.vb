' Stand-in for the maker's server framework "nsServer": the hook interfaces that the plug-in (ZENLEVIO)
' implements and the parameter and result classes the host hands to them.
Imports System.Data.SqlClient
Imports ns.ndGen

Namespace nsServer

    ''' <summary>Hook di una tabella principale, trovati per nome "cls" + tabella.</summary>
    Public Interface iOpCustomTabUno
        Sub elimina(par As clsFunzioniCustom.clsEliminaPar, ris As clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati)
        Sub elimina2(par As clsFunzioniCustom.clsEliminaPar, ris As clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati)
        Sub eliminaAfter(par As clsFunzioniCustom.clsEliminaPar, ris As clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati)
        Sub infoTabella(par As clsFunzioniCustom.clsInfoTabellaPar, ris As clsFunzioniCustom.clsInfoTabellaRis, dati As ns.nsDB.clsDati)
        Sub salva(par As clsFunzioniCustom.clsSalvaPar, ris As clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati)
        Sub salva2(par As clsFunzioniCustom.clsSalvaPar, ris As clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati)
        Sub salvaAfter(par As clsFunzioniCustom.clsSalvaPar, ris As clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati)
    End Interface

    ''' <summary>Hook di una tabella figlia (righe con id_Padre).</summary>
    Public Interface iOpCustomTabMolti
        Sub elimina(par As clsFunzioniCustom.clsEliminaPar, ris As clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati, delAllRecord As Boolean)
        Sub infoTabella(par As clsFunzioniCustom.clsInfoTabellaPar, ris As clsFunzioniCustom.clsInfoTabellaRis, dati As ns.nsDB.clsDati)
        Sub salva(par As clsFunzioniCustom.clsSalvaPar, ris As clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati)
    End Interface

    Public Class clsErrore
        Public id As Long, campo As String, messaggio As String
    End Class

    ''' <summary>Errori che bloccano l'operazione: per campo (id, campo, messaggio) o per record (id, messaggio).</summary>
    Public Class clsListaErrori
        Inherits List(Of clsErrore)

        Public Overloads Sub Add(id As Long, campo As String, messaggio As String, avviso As Boolean)
            Add(New clsErrore With {.id = id, .campo = campo, .messaggio = messaggio})
        End Sub

        Public Overloads Sub Add(id As Long, messaggio As String)
            Add(id, Nothing, messaggio, False)
        End Sub
    End Class

    ''' <summary>Campi bloccati, con il motivo (l'ultimo dato vince).</summary>
    Public Class clsBlocchi
        Inherits Dictionary(Of String, String)

        Public Sub New()
            MyBase.New(New clsCaseInsensitiveEqualityComparer)
        End Sub

        Public Sub addBloccaCampo(campo As String, motivo As String)
            Me(campo) = motivo
        End Sub
    End Class

    Public Class clsFunzioniCustom

        Public Enum enTipoOperazione
            Aggiungi
            Modifica
        End Enum

        Public Class clsEliminaPar
        End Class

        Public Class clsEliminaRis
            Public ReadOnly lstErrori As New clsListaErrori
        End Class

        Public Class clsInfoTabellaPar
            ''' <summary>I valori del record, sostituiti dai parametri della form (senza maiuscole).</summary>
            Public lstPar As New Dictionary(Of String, Object)(New clsCaseInsensitiveEqualityComparer)
            Public blnSalva As Boolean
            Public tipoOperazione As enTipoOperazione
            Public t As SqlTransaction
        End Class

        Public Class clsInfoTabellaRis
            Public ReadOnly blocchi As New clsBlocchi
            Public ReadOnly lstDefault As New Dictionary(Of String, Object)(New clsCaseInsensitiveEqualityComparer)
            Public ReadOnly lstCampiObbligatori As New List(Of String)
        End Class

        Public Class clsSalvaPar
            Public datiOld As ns.nsDB.clsDati
            Public t As SqlTransaction
        End Class

        Public Class clsSalvaRis
            Public ReadOnly lstCampiErrori As New clsListaErrori
        End Class

    End Class

End Namespace
