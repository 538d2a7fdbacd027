' Stand-in for the maker's server framework "nsServer": the host that loads the plug-in named by the
' setting assemblyCustom, runs its hooks and reads and writes the records (held by the client as RO).
Imports System.Data.SqlClient
Imports ns.nsDB
Imports nsServer.clsFunzioniCustom

Namespace nsServer

    Public Module modServer
        ''' <summary>Il database dei hook.</summary>
        Public db As clsSqlDb
    End Module

    Public Class clsServer
        Private ReadOnly assemblyCustom As Reflection.Assembly

        Public Sub New(connectionString As String, assemblyCustom As String)
            db = New clsSqlDb(connectionString)
            Me.assemblyCustom = Reflection.Assembly.Load(assemblyCustom)
        End Sub

        ''' <summary>Un id nuovo dal contatore unico di tutte le tabelle, in una transazione propria.</summary>
        Public Function fnNewId() As Long
            Using cn = db.fnOpenCn, t = cn.BeginTransaction
                Dim cmd As New SqlCommand("update _contatori set valore=valore+1 where nome='id'", cn, t)
                cmd.ExecuteNonQuery()
                cmd.CommandText = "select valore from _contatori where nome='id'"
                fnNewId = CLng(cmd.ExecuteScalar)
                t.Commit()
            End Using
        End Function

        ''' <summary>
        ''' Il record (nuovo se Aggiungi: id da fnNewId, testi "", bit False, il resto DBNull, poi i parametri che
        ''' sono colonne) con le sue tabelle figlie; in ris i default, i blocchi e i campi obbligatori dei hook.
        ''' Aggiungi con un id (Duplica): il nuovo record è la copia di quel record e delle sue righe figlie (id nuovi al salva).
        ''' </summary>
        Public Function infoTabella(nomeTabella As String, id As Long, tipoOperazione As enTipoOperazione, lstPar As Dictionary(Of String, Object), ByRef ris As clsInfoTabellaRis) As clsDati
            Dim idCopia = If(tipoOperazione = enTipoOperazione.Aggiungi, id, 0)
            If tipoOperazione = enTipoOperazione.Aggiungi Then id = fnNewId()
            Using cn = db.fnOpenCn, t = cn.BeginTransaction
                Dim dati = fnCarica(nomeTabella, If(idCopia <> 0, idCopia, id), t)
                If tipoOperazione = enTipoOperazione.Aggiungi Then
                    Dim r = If(idCopia <> 0, dati.dt.Rows(0), dati.dt.NewRow)
                    r("id") = id
                    For Each kv In lstPar
                        If dati.dt.Columns.Contains(kv.Key) Then r(kv.Key) = kv.Value
                    Next
                    If idCopia = 0 Then dati.dt.Rows.Add(r)
                    For Each riga In dati.lstTabelleMolti.Values.SelectMany(Function(d) d.lstRecord)
                        riga("id") = DBNull.Value
                    Next
                End If
                ris = New clsInfoTabellaRis
                fnInfoTabella(dati, tipoOperazione, lstPar, False, ris, t)
                Return dati
            End Using
        End Function

        ''' <summary>
        ''' Hook salva, campi obbligatori vuoti ("Campo obbligatorio"); senza errori scrive il record e le righe figlie
        ''' (nuove, modificate o segnate deleted), salva2, commit, salvaAfter. Con errori nulla è scritto.
        ''' </summary>
        Public Function salva(dati As clsDati, tipoOperazione As enTipoOperazione, lstPar As Dictionary(Of String, Object)) As clsSalvaRis
            For Each figlio In dati.lstTabelleMolti.Values
                For Each r In figlio.lstRecord
                    If IsDBNull(r("id")) Then r("id") = fnNewId()
                    r("id_Padre") = dati.id
                Next
            Next
            Dim ris As New clsSalvaRis, par As New clsSalvaPar
            Using cn = db.fnOpenCn, t = cn.BeginTransaction
                par.t = t
                par.datiOld = fnCarica(dati.nomeTabella, dati.id, t)
                fnHooks(dati, Sub(h, d) h.salva(par, ris, d), Sub(h, d) h.salva(par, ris, d))
                Dim info As New clsInfoTabellaRis
                fnInfoTabella(dati, tipoOperazione, lstPar, True, info, t)
                For Each campo In info.lstCampiObbligatori
                    For Each d In {dati}.Concat(dati.lstTabelleMolti.Values).Where(Function(x) x.dt.Columns.Contains(campo))
                        For Each r In d.lstRecordF.Where(Function(x) x(campo).ToString = "")
                            ris.lstCampiErrori.Add(CLng(r("id")), d.dt.Columns(campo).ColumnName, "Campo obbligatorio", False)
                        Next
                    Next
                Next
                If ris.lstCampiErrori.Count > 0 Then Return ris
                fnScrivi(dati.nomeTabella, dati.record(0), par.datiOld.lstRecord.Count > 0, t)
                For Each figlio In dati.lstTabelleMolti.Values
                    Dim vecchi = par.datiOld.lstTabelleMolti(figlio.nomeTabella).lstRecord.Select(Function(r) CLng(r("id"))).ToList
                    For Each r In figlio.lstRecord
                        If Not CBool(r("deleted")) Then
                            fnScrivi(figlio.nomeTabella, r, vecchi.Contains(CLng(r("id"))), t)
                        ElseIf vecchi.Contains(CLng(r("id"))) Then
                            fnEsegui("delete from " & figlio.nomeTabella & " where id=@id", CLng(r("id")), t)
                        End If
                    Next
                Next
                fnHooks(dati, Sub(h, d) h.salva2(par, ris, d), Nothing)
                If ris.lstCampiErrori.Count > 0 Then Return ris
                t.Commit()
            End Using
            fnHooks(dati, Sub(h, d) h.salvaAfter(par, ris, d), Nothing)
            Return ris
        End Function

        ''' <summary>Hook elimina (le tabelle figlie con delAllRecord); senza errori cancella righe figlie e record, elimina2, commit, eliminaAfter.</summary>
        Public Function elimina(nomeTabella As String, id As Long) As clsEliminaRis
            Dim ris As New clsEliminaRis, par As New clsEliminaPar, dati As clsDati
            Using cn = db.fnOpenCn, t = cn.BeginTransaction
                dati = fnCarica(nomeTabella, id, t)
                fnHooks(dati, Sub(h, d) h.elimina(par, ris, d), Sub(h, d) h.elimina(par, ris, d, True))
                If ris.lstErrori.Count > 0 Then Return ris
                For Each figlio In dati.lstTabelleMolti.Values
                    fnEsegui("delete from " & figlio.nomeTabella & " where id_Padre=@id", id, t)
                Next
                fnEsegui("delete from " & nomeTabella & " where id=@id", id, t)
                fnHooks(dati, Sub(h, d) h.elimina2(par, ris, d), Nothing)
                If ris.lstErrori.Count > 0 Then Return ris
                t.Commit()
            End Using
            fnHooks(dati, Sub(h, d) h.eliminaAfter(par, ris, d), Nothing)
            Return ris
        End Function

        Private Sub fnInfoTabella(dati As clsDati, tipoOperazione As enTipoOperazione, lstPar As Dictionary(Of String, Object), blnSalva As Boolean, ris As clsInfoTabellaRis, t As SqlTransaction)
            Dim par As New clsInfoTabellaPar With {.blnSalva = blnSalva, .tipoOperazione = tipoOperazione, .t = t}
            For Each c As DataColumn In dati.dt.Columns
                par.lstPar(c.ColumnName) = dati.record(c.ColumnName)
            Next
            For Each kv In lstPar
                par.lstPar(kv.Key) = kv.Value
            Next
            fnHooks(dati, Sub(h, d) h.infoTabella(par, ris, d), Sub(h, d) h.infoTabella(par, ris, d))
        End Sub

        ''' <summary>Chiama i hook della tabella di dati e delle sue tabelle figlie che hanno una classe "cls" + tabella.</summary>
        Private Sub fnHooks(dati As clsDati, uno As Action(Of iOpCustomTabUno, clsDati), molti As Action(Of iOpCustomTabMolti, clsDati))
            Dim h = TryCast(fnHook(dati.nomeTabella), iOpCustomTabUno)
            If h IsNot Nothing Then uno(h, dati)
            If molti Is Nothing Then Return
            For Each figlio In dati.lstTabelleMolti.Values
                Dim hm = TryCast(fnHook(figlio.nomeTabella), iOpCustomTabMolti)
                If hm IsNot Nothing Then molti(hm, figlio)
            Next
        End Sub

        Private Function fnHook(nomeTabella As String) As Object
            Dim tipo = assemblyCustom.GetTypes.FirstOrDefault(Function(x) String.Equals(x.Name, "cls" & nomeTabella, StringComparison.OrdinalIgnoreCase))
            Return If(tipo Is Nothing, Nothing, Activator.CreateInstance(tipo))
        End Function

        ''' <summary>Il record id di nomeTabella (nessuna riga se non c'è) e le righe delle sue tabelle figlie (_tabelleMolti).</summary>
        Private Function fnCarica(nomeTabella As String, id As Long, t As SqlTransaction) As clsDati
            Dim dati = fnRiempi(New clsDati(nomeTabella), "select * from " & nomeTabella & " where id=@id", id, t)
            Dim cmd As New SqlCommand("select nomeTabellaMolti from _tabelleMolti where nomeTabella=@t", t.Connection, t)
            cmd.Parameters.AddWithValue("@t", nomeTabella)
            For Each r As DataRow In db.fnExeDT(cmd).Rows
                Dim figlio As New clsDati(r(0))
                figlio.dt.Columns.Add("deleted", GetType(Boolean)).DefaultValue = False
                dati.lstTabelleMolti.Add(figlio.nomeTabella, fnRiempi(figlio, "select * from " & figlio.nomeTabella & " where id_Padre=@id", id, t))
            Next
            Return dati
        End Function

        ''' <summary>Carica le righe in dati.dt; le righe nuove avranno "" nei testi e False nei bit.</summary>
        Private Function fnRiempi(dati As clsDati, sql As String, id As Long, t As SqlTransaction) As clsDati
            Dim cmd As New SqlCommand(sql, t.Connection, t)
            cmd.Parameters.AddWithValue("@id", id)
            Call New SqlDataAdapter(cmd).Fill(dati.dt)
            For Each c As DataColumn In dati.dt.Columns
                If c.DataType Is GetType(String) Then c.DefaultValue = ""
                If c.DataType Is GetType(Boolean) Then c.DefaultValue = False
            Next
            Return dati
        End Function

        ''' <summary>update della riga r se esiste, altrimenti insert (tutte le colonne tranne deleted).</summary>
        Private Sub fnScrivi(tabella As String, r As DataRow, esiste As Boolean, t As SqlTransaction)
            Dim nomi = r.Table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(n) n <> "id" AndAlso n <> "deleted").ToList
            Dim cmd As New SqlCommand(If(esiste,
                "update " & tabella & " set " & String.Join(",", nomi.Select(Function(n, i) n & "=@p" & (i + 1))) & " where id=@p0",
                "insert into " & tabella & " (id," & String.Join(",", nomi) & ") values (@p0," & String.Join(",", nomi.Select(Function(n, i) "@p" & (i + 1))) & ")"), t.Connection, t)
            cmd.Parameters.AddWithValue("@p0", r("id"))
            For i = 0 To nomi.Count - 1
                cmd.Parameters.AddWithValue("@p" & (i + 1), r(nomi(i)))
            Next
            cmd.ExecuteNonQuery()
        End Sub

        Private Sub fnEsegui(sql As String, id As Long, t As SqlTransaction)
            Dim cmd As New SqlCommand(sql, t.Connection, t)
            cmd.Parameters.AddWithValue("@id", id)
            cmd.ExecuteNonQuery()
        End Sub

    End Class

End Namespace
