Imports Xunit
Imports nsServer.clsFunzioniCustom

''' <summary>ZENLEVIO's formulari hooks, run by the nsServer host the way the client's edit and list forms call it.</summary>
<Collection("ambiente")>
Public Class ServerTest
    Private ReadOnly a As clsAmbiente
    Private ReadOnly carico As New Dictionary(Of String, Object)(New ns.ndGen.clsCaseInsensitiveEqualityComparer) From {{"tipoRecord", 0}}
    ' Printed rows are all registered on this day, so no test's save of today is refused by another's print.
    Private ReadOnly giornoStampa As Date = Now.Date.AddDays(-10)

    Public Sub New(a As clsAmbiente)
        Me.a = a
    End Sub

    ''' <summary>A new load as the edit form fills it: the hooks' defaults in the empty fields, then the typed fields.</summary>
    Private Function fnNuovoCarico(nFormulario As String, data As Date, Optional ByRef ris As clsInfoTabellaRis = Nothing) As ns.nsDB.clsDati
        Dim dati = a.RO.infoTabella("formulari", 0, enTipoOperazione.Aggiungi, carico, ris)
        For Each kv In ris.lstDefault
            If dati.record(kv.Key).ToString = "" Then dati.record(kv.Key) = kv.Value
        Next
        dati.record("nFormulario") = nFormulario
        dati.record("dataRegistrazione") = data
        dati.record("dataFormulario") = data
        dati.record("cer") = "150101"
        dati.record("descrizioneCer") = "imballaggi in carta e cartone"
        dati.record("statoFisico") = 1
        dati.record("id_Aziende__Pro") = 1
        dati.record("quantitaKg") = 100
        Return dati
    End Function

    ''' <summary>The first value of sql, run with @id = id.</summary>
    Private Function fnValore(sql As String, id As Long) As Object
        Dim cmd As New SqlClient.SqlCommand(sql)
        cmd.Parameters.AddWithValue("@id", id)
        Return a.db.fnExeScalar(cmd)
    End Function

    Private Function fnSalvaStampato(nFormulario As String) As ns.nsDB.clsDati
        Dim dati = fnNuovoCarico(nFormulario, giornoStampa)
        Assert.Empty(a.RO.salva(dati, enTipoOperazione.Aggiungi, carico).lstCampiErrori)
        fnValore("update formulari set nRegistrazione=1 where id=@id", dati.id)
        Return dati
    End Function

    <Fact>
    Public Sub carico_nuovo_riceve_i_default_e_si_salva()
        Dim ris As clsInfoTabellaRis = Nothing
        Dim dati = fnNuovoCarico("S1", Now.Date, ris)
        Assert.Equal(a.db.fnExeScalar("select ragioneSociale from defaultValue"), dati.record("desRagioneSociale"))
        Assert.Equal("R13", dati.record("codAttivitaDest"))
        Assert.False(CBool(dati.record("pesoDaVerificare")))
        Assert.True(ris.blocchi.ContainsKey("id_Aziende__Des"))
        Assert.Contains("nFormulario", ris.lstCampiObbligatori)
        Assert.Contains("quantitaKg", ris.lstCampiObbligatori)
        Assert.Empty(a.RO.salva(dati, enTipoOperazione.Aggiungi, carico).lstCampiErrori)
        Assert.Equal("S1", fnValore("select nFormulario from formulari where id=@id", dati.id))
    End Sub

    <Fact>
    Public Sub salva_rifiuta_data_prima_di_una_stampata_e_nFormulario_ripetuto()
        fnSalvaStampato("S2")
        Dim dati = fnNuovoCarico("S2", giornoStampa.AddDays(-10))
        Dim errori = a.RO.salva(dati, enTipoOperazione.Aggiungi, carico).lstCampiErrori
        Assert.Contains(errori, Function(e) e.id = dati.id AndAlso e.campo = "dataRegistrazione")
        Assert.Contains(errori, Function(e) e.id = dati.id AndAlso e.campo = "nFormulario")
        Assert.Equal(0, CInt(fnValore("select count(*) from formulari where id=@id", dati.id)))

        ' A date after today, a form dated after its registration, a verified weight not asked for, and
        ' recovery rows with a cer but no date or a date but no cer; a row flagged deleted is not checked.
        dati = fnNuovoCarico("S2bis", Now.Date.AddDays(1))
        dati.record("dataFormulario") = Now.Date.AddDays(2)
        dati.record("quantitaKgVerificato") = 90
        Dim recuperi = dati.lstTabelleMolti("formulari_recuperi").dt
        recuperi.Rows.Add().Item("cer__R") = "150101"
        recuperi.Rows.Add().Item("dataRegistrazione__R") = Now.Date
        recuperi.Rows.Add().Item("cer__R") = "150101"
        recuperi.Rows(2)("deleted") = True
        errori = a.RO.salva(dati, enTipoOperazione.Aggiungi, carico).lstCampiErrori
        Assert.Equal({"dataRegistrazione", "dataFormulario", "quantitaKgVerificato", "dataRegistrazione__R", "cer__R"}, errori.Select(Function(e) e.campo))
        Assert.Equal(recuperi.Rows(1)("id"), errori.Last.id)
    End Sub

    <Fact>
    Public Sub infoTabella_per_tipoRecord_e_blocchi_di_un_formulario_stampato()
        Dim stampato = fnSalvaStampato("S6")
        Dim ris As clsInfoTabellaRis = Nothing
        a.RO.infoTabella("formulari", 0, enTipoOperazione.Aggiungi, New Dictionary(Of String, Object) From {{"tipoRecord", 2}}, ris)
        Assert.Equal(a.db.fnExeScalar("select ulComune from defaultValue"), ris.lstDefault("proComune"))
        Assert.Equal(a.db.fnExeScalar("select top 1 cer from formulari order by id desc"), ris.lstDefault("cer"))
        Assert.Contains("id_Aziende__Des", ris.lstCampiObbligatori)
        Assert.True(ris.blocchi.ContainsKey("id_Aziende__Pro"))

        a.RO.infoTabella("formulari", 0, enTipoOperazione.Aggiungi, New Dictionary(Of String, Object) From {{"tipoRecord", 1}}, ris)
        Assert.Contains("quantitaKg__R", ris.lstCampiObbligatori)
        Assert.False(ris.lstDefault.ContainsKey("dataFormulario"))

        ' Once printed, everything is locked but the producer, destination and transporter addresses.
        a.RO.infoTabella("formulari", stampato.id, enTipoOperazione.Modifica, carico, ris)
        Assert.True(ris.blocchi.ContainsKey("quantitaKg") AndAlso ris.blocchi.ContainsKey("cer__R"))
        Assert.False(ris.blocchi.ContainsKey("proComune") OrElse ris.blocchi.ContainsKey("traIndirizzo"))
    End Sub
End Class
