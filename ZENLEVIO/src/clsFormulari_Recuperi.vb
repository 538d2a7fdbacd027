Imports ns

Public Class clsFormulari_Recuperi
    Implements nsServer.iOpCustomTabMolti

    ''' <summary>
    ''' Deleting recovery rows is left to the parent record's guard, which blocks the delete once
    ''' the form has been printed.
    ''' </summary>
    Public Sub elimina(par As nsServer.clsFunzioniCustom.clsEliminaPar, ris As nsServer.clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati, delAllRecord As Boolean) Implements nsServer.iOpCustomTabMolti.elimina
        'non è possibile eliminare i recuperi se il padre è stato già stampato
        'gestito già dal padre
    End Sub

    Public Sub infoTabella(par As nsServer.clsFunzioniCustom.clsInfoTabellaPar, ris As nsServer.clsFunzioniCustom.clsInfoTabellaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabMolti.infoTabella

    End Sub

    ''' <summary>
    ''' Deleted rows are skipped. A CER and a registration date must be set together or left empty
    ''' together. Each row's date then goes through the same register check as the parent.
    ''' </summary>
    Public Sub salva(par As nsServer.clsFunzioniCustom.clsSalvaPar, ris As nsServer.clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabMolti.salva
        'se è inserito un cer, deve essere inserita la data
        For i = 0 To dati.lstRecord.Count - 1
            Dim dr = dati.lstRecord(i)
            If CBool(dr("deleted")) Then Continue For

            Dim id = CLng(dr("id"))
            If dr("cer__R") <> "" AndAlso IsDBNull(dr("dataRegistrazione__R")) Then
                ris.lstCampiErrori.Add(id, "dataRegistrazione__R", "Campo obbligatorio quando viene inserito un codice CER", False)
            End If
            If dr("cer__R") = "" AndAlso Not IsDBNull(dr("dataRegistrazione__R")) Then
                ris.lstCampiErrori.Add(id, "cer__R", "Campo obbligatorio quando viene inserita la data di registrazione", False)
            End If

            'data non può essere minore di una già presente nel db (data formulario minore di data registrazione, già gestito nel padre)
            Dim dataOld As Date = #1/1/1900#
            ' The old row is matched by position i, which relies on current and old rows being in
            ' the same order. With no old row, dataOld is 1/1/1900 and the date is always checked.
            If Not IsNothing(par.datiOld.lstTabelleMolti("formulari_recuperi").lstRecord(i)) Then dataOld = _object.nvl(par.datiOld.lstTabelleMolti("formulari_recuperi").lstRecord(i)("dataRegistrazione__R"), #1/1/1900#)
            clsFormulari.ndVerificaDataRegistrazione(id, "dataRegistrazione__R", dr, dataOld, ris, par.t)

        Next
    End Sub

End Class
