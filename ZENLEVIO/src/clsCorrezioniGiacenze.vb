''' <summary>
''' Every hook that nsServer.iOpCustomTabUno requires is implemented here with an empty body. These
''' are the three delete hooks, infoTabella and the three save hooks. So when they are called for
''' this table, they add no errors, defaults, field locks or required fields, and they leave the
''' data passed in unchanged. Any behaviour for deleting, preparing or saving these records
''' therefore comes only from the code that calls these hooks, not from anything written in this
''' class.
''' </summary>
Public Class clsCorrezioniGiacenze
    Implements nsServer.iOpCustomTabUno

    Public Sub elimina(par As nsServer.clsFunzioniCustom.clsEliminaPar, ris As nsServer.clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.elimina

    End Sub

    Public Sub elimina2(par As nsServer.clsFunzioniCustom.clsEliminaPar, ris As nsServer.clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.elimina2

    End Sub

    Public Sub eliminaAfter(par As nsServer.clsFunzioniCustom.clsEliminaPar, ris As nsServer.clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.eliminaAfter

    End Sub

    Public Sub infoTabella(par As nsServer.clsFunzioniCustom.clsInfoTabellaPar, ris As nsServer.clsFunzioniCustom.clsInfoTabellaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.infoTabella

    End Sub

    Public Sub salva(par As nsServer.clsFunzioniCustom.clsSalvaPar, ris As nsServer.clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.salva

    End Sub

    Public Sub salva2(par As nsServer.clsFunzioniCustom.clsSalvaPar, ris As nsServer.clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.salva2

    End Sub

    Public Sub salvaAfter(par As nsServer.clsFunzioniCustom.clsSalvaPar, ris As nsServer.clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.salvaAfter

    End Sub
End Class
