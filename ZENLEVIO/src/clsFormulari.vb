' Hook methods for the formulari table that prepare, check and protect its records and their
' formulari_recuperi child rows. A non-null nRegistrazione marks a record as printed on the
' load/unload register, and three parts depend on it. infoTabella locks fields when it is set.
' elimina refuses deletion when it is set. ndVerificaDataRegistrazione compares new dates against
' the latest printed one. infoTabella chooses defaults, locks and required fields from tipoRecord
' (0, 1 or 2), and on a new record it resets the registration fields. salva validates dates,
' formulario-number uniqueness and the verified weight. ndVerificaDataRegistrazione is Public
' Shared, so clsFormulari_Recuperi reuses it on its child dates.
Imports ns
Imports nsServer

Public Class clsFormulari
    Implements nsServer.iOpCustomTabUno

    ''' <summary>
    ''' Deletion is refused by adding an error keyed by the record id rather than by throwing; a
    ''' record whose nRegistrazione is DBNull passes without any entry.
    ''' </summary>
    Public Sub elimina(par As nsServer.clsFunzioniCustom.clsEliminaPar, ris As nsServer.clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.elimina
        If Not IsDBNull(dati.record("nRegistrazione")) Then
            ris.lstErrori.Add(dati.id, "Impossibile eliminare il record perché è già stato stampato sul registro di carico/scarico")
        End If


    End Sub

    Public Sub elimina2(par As nsServer.clsFunzioniCustom.clsEliminaPar, ris As nsServer.clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.elimina2

    End Sub

    Public Sub eliminaAfter(par As nsServer.clsFunzioniCustom.clsEliminaPar, ris As nsServer.clsFunzioniCustom.clsEliminaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.eliminaAfter

    End Sub

    ''' <summary>
    ''' The type-specific defaults and required fields come from par.lstPar("tipoRecord"), while the
    ''' reset branch below tests dati.record("tipoRecord"). ris.lstDefault is a dictionary, so each
    ''' key may be added only once on a path; a second Add of the same key would throw.
    ''' </summary>
    Public Sub infoTabella(par As nsServer.clsFunzioniCustom.clsInfoTabellaPar, ris As nsServer.clsFunzioniCustom.clsInfoTabellaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.infoTabella

        'blocco nr. registrazione
        ris.blocchi.addBloccaCampo("nRegistrazione", "il numero verrà assegnato in automatico in fase di stampa del registro di carico / scarico")
        ' Both the parent number and the child-row number are locked, so neither can be typed in
        ' by hand.
        ris.blocchi.addBloccaCampo("nRegistrazione__R", "il numero verrà assegnato in automatico in fase di stampa del registro di carico / scarico")

        'predisponi default in base alla tipologia
        Dim tipoRecord = par.lstPar("tipoRecord")
        ris.lstDefault.Add("tipoRecord", tipoRecord)
        ris.lstDefault.Add("dataRegistrazione", Now.Date)
        ris.lstDefault.Add("codAttivitaDest", "R13")

        ' Record values are overwritten only on the preparing pass of an add (blnSalva False), so
        ' a new record always starts unregistered, dated today, not fully unloaded and with an
        ' empty stringaCarico.
        If par.blnSalva = False AndAlso par.tipoOperazione = nsServer.clsFunzioniCustom.enTipoOperazione.Aggiungi Then
            dati.record("nRegistrazione") = DBNull.Value
            dati.record("dataRegistrazione") = Now.Date
            dati.record("scaricatoCompletamente") = 0
            dati.record("stringaCarico") = ""
            If dati.record("tipoRecord") = 1 Then
                '*****************************************************
                'scarico di rifiuti da terzo
                '*****************************************************
                'imposta come non ancora stampato e non scaricato completamente
                For Each drRec As DataRow In dati.lstTabelleMolti("formulari_recuperi").lstRecordF
                    drRec("nRegistrazione__R") = DBNull.Value
                    drRec("scaricatoCompletamente") = 0
                    ' Only child dates that already hold a value are moved to today; null dates
                    ' stay null, which keeps the cer__R/date pairing that
                    ' clsFormulari_Recuperi.salva checks.
                    If Not IsDBNull(drRec("dataRegistrazione__R")) Then drRec("dataRegistrazione__R") = Now.Date
                Next
            Else
                '*****************************************************
                'carico di rifiuti
                '*****************************************************
                dati.record("dataFormulario") = Now.Date

            End If
        End If

        'imposta il cer e la sua descrizione
        Dim dr = db.fnExeDR("Select top 1 * from formulari order by id desc")
        ' The CER defaults are copied from the row with the highest id; when the query returns no
        ' row, they are simply not offered.
        If Not IsNothing(dr) Then
            ris.lstDefault.Add("cer", dr("cer"))
            ris.lstDefault.Add("descrizioneCer", dr("descrizioneCer"))
        End If


        'campi obbligatori
        ris.lstCampiObbligatori.Add("dataRegistrazione")

        ' A tipoRecord other than 0, 1 or 2 gets no type-specific defaults or requirements; only
        ' dataRegistrazione remains required.
        Select Case tipoRecord
            Case 0
                '*****************************************************
                'carico senza destinatario
                '*****************************************************
                'predisponi default in base alla tipologia
                ris.lstDefault.Add("dataFormulario", Now.Date)
                ris.lstDefault.Add("traContoProprio", False)
                ris.lstDefault.Add("normativaADR", False)
                ris.lstDefault.Add("pesoDaVerificare", False)

                'il destinatario siamo sempre noi
                ris.blocchi.addBloccaCampo("id_Aziende__Des", "")
                ' The destination fields are filled from our own company data under the "des"
                ' prefix, for example desRagioneSociale and desCAP, the latter taken from ulCAP.
                ndCaricaNostraAzienda("des", ris.lstDefault, par.t)

                'imposta i campi obbligatori
                ris.lstCampiObbligatori.Add("statoFisico")
                ris.lstCampiObbligatori.Add("descrizioneCER")
                ris.lstCampiObbligatori.Add("CER")
                ris.lstCampiObbligatori.Add("dataFormulario")
                ris.lstCampiObbligatori.Add("nFormulario")
                ris.lstCampiObbligatori.Add("id_Aziende__Pro")
                ris.lstCampiObbligatori.Add("quantitaKg")

            ' Type 1 gets no extra defaults or locks and also requires the quantity on the
            ' recovery rows (quantitaKg__R).
            Case 1
                '*****************************************************
                'scarico di rifiuti da clienti
                '*****************************************************
                'imposta i campi obbligatori
                ris.lstCampiObbligatori.Add("statoFisico")
                ris.lstCampiObbligatori.Add("CER")
                ris.lstCampiObbligatori.Add("descrizioneCER")
                ris.lstCampiObbligatori.Add("quantitaKg")
                ris.lstCampiObbligatori.Add("quantitaKg__R")

            Case 2
                '*****************************************************
                'carico con scarico successivo
                '*****************************************************
                'predisponi default in base alla tipologia
                ris.lstDefault.Add("dataFormulario", Now.Date)
                ris.lstDefault.Add("traContoProprio", False)
                ris.lstDefault.Add("normativaADR", False)
                ris.lstDefault.Add("pesoDaVerificare", False)

                'il produttore siamo sempre noi
                ris.blocchi.addBloccaCampo("id_Aziende__Pro", "")
                ' This mirrors type 0, but here our company is the producer, so the defaults use
                ' the "pro" prefix and id_Aziende__Pro is locked.
                ndCaricaNostraAzienda("pro", ris.lstDefault, par.t)

                'imposta i campi obbligatori
                ris.lstCampiObbligatori.Add("statoFisico")
                ris.lstCampiObbligatori.Add("descrizioneCER")
                ris.lstCampiObbligatori.Add("CER")
                ris.lstCampiObbligatori.Add("dataFormulario")
                ris.lstCampiObbligatori.Add("nFormulario")
                ris.lstCampiObbligatori.Add("id_Aziende__Des")
                ris.lstCampiObbligatori.Add("quantitaKg")
        End Select

        If par.tipoOperazione = nsServer.clsFunzioniCustom.enTipoOperazione.Modifica Then
            ' Once printed, every parent column is locked except the producer, destination and
            ' carrier personal-data fields listed below, which stay editable.
            If Not IsDBNull(dati.record("nRegistrazione")) Then
                'blocca i principali campi quando il documento è stato stampato

                For Each kvp In dati.getColumnsInfo
                    If _string.ndIsInList(kvp.Key, True, {"proRagioneSociale", "proCodiceFiscale", "proCAP", "proComune", "proProvincia", "proIndirizzo", "proNCivico", "proIstatComune", "proIstatProvincia",
                                           "desRagioneSociale", "desCodiceFiscale", "desCAP", "desComune", "desProvincia", "desIndirizzo", "desNCivico", "desIstatComune", "desIstatProvincia",
                                           "traRagioneSociale", "traCodiceFiscale", "traCAP", "traComune", "traProvincia", "traIndirizzo", "traNCivico", "traIstatComune", "traIstatProvincia"}) Then
                        Continue For
                    End If

                    ris.blocchi.addBloccaCampo(kvp.Key, "è già stata fatta la stampa sul registro di carico/scarico")
                Next
                'blocca anche nei recuperi
                For Each kvp In dati.lstTabelleMolti("formulari_recuperi").getColumnsInfo
                    ' Every column of the recovery child table is locked too, with no exceptions.
                    ris.blocchi.addBloccaCampo(kvp.Key, "è già stata fatta la stampa sul registro di carico/scarico")
                Next

            End If

        End If

    End Sub
    ''' <summary>
    ''' Rules: a null date passes, and a date after today fails. An unchanged date (equal to
    ''' dataOld) is not checked again. A changed date fails if it is earlier than the latest
    ''' dataRegistrazione of any printed formulario. For example, if the latest printed date is D, a
    ''' changed date of D-1 fails, while D or later passes.
    ''' </summary>
    Public Shared Sub ndVerificaDataRegistrazione(ByVal id As Long, ByVal campoData As String, ByVal dr As DataRow, ByVal dataOld As Date, ByVal ris As nsServer.clsFunzioniCustom.clsSalvaRis, ByVal t As SqlClient.SqlTransaction)
        If Not IsDBNull(dr(campoData)) Then
            If CDate(dr(campoData)) > Now.Date Then
                ris.lstCampiErrori.Add(id, campoData, "la data non può essere maggiore della data odierna", False)
            Else
                'verifica solo se la data è stata modificata
                If CDate(dr(campoData)) <> dataOld Then
                    'verifica che la data non sia minore dell'ultima registrazione già stampata sul registro di carico/scarico
                    Dim cmd As New SqlClient.SqlCommand("Select Max(dataRegistrazione) from formulari where nRegistrazione is not null", t.Connection, t)
                    ' The command runs on the caller's transaction, so rows written earlier in the
                    ' same save are visible. #1/1/2001# is passed to nvl as the fallback when no
                    ' printed formulario yields a maximum.
                    If CDate(dr(campoData)) < (_object.nvl(db.fnExeScalar(cmd), #1/1/2001#)) Then
                        'devo considerare solo le stampe sul registro rispetto a quelle fatte sul gestionale:
                        ris.lstCampiErrori.Add(id, campoData, "data non valida perché minore di operazioni già stampate sul registro di carico/scarico", False)

                    End If

                End If
            End If
        End If

    End Sub

    Public Sub salva(par As nsServer.clsFunzioniCustom.clsSalvaPar, ris As nsServer.clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.salva
        'data registrazione
        Dim dataOld = #1/1/1900#
        ' With no old record, dataOld stays #1/1/1900#, so any non-null date on a new record
        ' counts as changed and goes through the register check.
        If Not IsNothing(par.datiOld.lstRecord(0)) Then dataOld = _object.nvl(par.datiOld.record("dataRegistrazione"), #1/1/1900#)
        ndVerificaDataRegistrazione(dati.id, "dataRegistrazione", dati.record(0), dataOld, ris, par.t)


        'data formulario non deve essere successiva a quella di registrazione
        If Not IsDBNull(dati.record("dataRegistrazione")) AndAlso Not IsDBNull(dati.record("dataFormulario")) Then
            ' Both dates must be present; if either is DBNull, the ordering check is skipped.
            If CDate(dati.record("dataFormulario")) > CDate(dati.record("dataRegistrazione")) Then
                ris.lstCampiErrori.Add(dati.id, "dataFormulario", "la data del formulario non può essere successiva a quella di registrazione", False)
            End If

        End If

        'numero formulario non deve ripetersi (solo carichi) (se lo facessi anche negli altri casi mi intralcia con i carichi senza numero/data)
        If dati.record("tipoRecord") = 0 OrElse dati.record("tipoRecord") = 2 Then
            ' The record's own id is excluded so that re-saving it does not count as a duplicate.
            ' When nFormulario is DBNull, the SQL comparison with NULL matches no rows, so a
            ' missing number never triggers this error.
            Dim cmd As New SqlClient.SqlCommand("Select count(*) from formulari where nFormulario=@nFormulario and id<>" & dati.id)
            cmd.Parameters.Add("@nFormulario", SqlDbType.VarChar).Value = dati.record("nFormulario")
            Dim n As Integer = db.fnExeScalar(cmd)
            If n > 0 Then
                ris.lstCampiErrori.Add(dati.id, "nFormulario", "è già stato registrato un altro formulario con questo numero", False)
            End If
        End If

        'peso verificato solo se spuntata la richiesta di verifica
        If dati.record("pesoDaVerificare") = False AndAlso Not IsDBNull(dati.record("quantitaKgVerificato")) Then
            ' A verified weight is accepted only when pesoDaVerificare is true; otherwise the
            ' error is attached to quantitaKgVerificato.
            ris.lstCampiErrori.Add(dati.id, "quantitaKgVerificato", "Spuntare il campo 'peso da verificare' se si vuole inserire questo valore", False)
        End If

    End Sub

    Public Sub salva2(par As nsServer.clsFunzioniCustom.clsSalvaPar, ris As nsServer.clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.salva2

    End Sub

    Public Sub salvaAfter(par As nsServer.clsFunzioniCustom.clsSalvaPar, ris As nsServer.clsFunzioniCustom.clsSalvaRis, dati As ns.nsDB.clsDati) Implements nsServer.iOpCustomTabUno.salvaAfter


    End Sub
    ''' <summary>
    ''' Company data is read from the defaultValue table, and its ul* address columns are stored
    ''' under the given prefix. For example, with "pro", ulComune becomes proComune. Calling this
    ''' twice with the same prefix on one dictionary would throw on the duplicate keys.
    ''' </summary>
    Private Sub ndCaricaNostraAzienda(prefisso As String, ByVal lstDefault As Dictionary(Of String, Object), ByVal t As SqlClient.SqlTransaction)
        'carica la nostra azienda
        Dim dr = db.fnExeDR("Select * from defaultValue")

        lstDefault.Add(prefisso & "RagioneSociale", dr("ragioneSociale"))
        lstDefault.Add(prefisso & "CodiceFiscale", dr("codiceFiscale"))
        lstDefault.Add(prefisso & "AutAlbo", dr("autAlbo"))
        lstDefault.Add(prefisso & "AutAlboData", dr("autAlboData"))
        lstDefault.Add(prefisso & "CAP", dr("ulCAP"))
        lstDefault.Add(prefisso & "Comune", dr("ulComune"))
        lstDefault.Add(prefisso & "Provincia", dr("ulProvincia"))
        lstDefault.Add(prefisso & "Indirizzo", dr("ulIndirizzo"))
        lstDefault.Add(prefisso & "NCivico", dr("ulNCivico"))
        lstDefault.Add(prefisso & "IstatComune", dr("ulIstatComune"))
        lstDefault.Add(prefisso & "IstatProvincia", dr("ulIstatProvincia"))
    End Sub

End Class
