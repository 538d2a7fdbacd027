' Imports companies from the "clienti" sheet of an Excel workbook into the aziende table, giving
' each one registered-office row in aziende_sedi, and can delete every company whose codice is
' above zero. The import button passes the chosen file to the loader. The loader reads the sheet
' through the Jet OLE DB provider, names the columns from the first row, then inserts all rows in
' one transaction while moving a progress bar. Each office gets municipality and province ISTAT
' codes looked up from its CAP, comune and province, or empty codes when no single answer is
' found.
Imports ns
Imports nsClient.modAvvio
Imports System.Data
Imports ns.nsDB
Imports nsControls
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports nsClient

Public Class frmImportaAziende

    Private Sub btnElimina_Click(sender As System.Object, e As System.EventArgs) Handles btnElimina.Click
        If app.msgBox("Sicuro di voler eliminare tutte le aziende?", enMsgType.yesNo, enMsgButton.yesNo).button = nsClient.enMsgButton.yes Then
            ' Office rows go first: their subquery finds parents through aziende, so deleting
            ' aziende first would leave the subquery empty and the offices orphaned.
            db.fnExeNonQuery("delete from aziende_sedi where id_padre in (select id from aziende where codice>0)")
            db.fnExeNonQuery("delete from aziende where codice>0")
        End If
    End Sub

    Private Sub fnCaricaClienti(fileXls As String)
        ' HDR=NO returns the header line as an ordinary data row, and IMEX=1 reads mixed-type
        ' columns as text.
        Dim cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + fileXls + ";Extended Properties=""Excel 8.0;HDR=NO;IMEX=1""")
        cn.Open()
        Dim dt As DataTable
        ' The sheet is loaded into memory, so the connection can close (even on a failed query)
        ' before the rows are used.
        Try
            dt = ndExeDT(cn, "select * from [clienti$]")
        Finally
            cn.Close()
        End Try
        For i = 0 To dt.Columns.Count - 1
            ' Row 0 holds the headers, so later code can address cells by header text such as
            ' "Ragione sociale"; blank or repeated headers would break the renaming.
            dt.Columns(i).ColumnName = dt.Rows(0)(i)
        Next
        Using cnDb = db.fnOpenCn()
            Dim t = cnDb.BeginTransaction()
            Dim rowInsAziende = New clsSqlRowInsert(Of Long)(db, t, "aziende", "id")
            Dim rowInsSede = New clsSqlRowInsert(Of Long)(db, t, "aziende_sedi", "id")
            Dim r As DataRow
            pb.Maximum = dt.Rows.Count - 1
            ' Starts at 1 to skip the header row; a sheet with a header and three data rows
            ' imports three companies, matching the final message.
            For i = 1 To dt.Rows.Count - 1
                pb.Value = i
                ' Lets the form repaint the progress bar during a long import.
                Application.DoEvents()
                r = dt.Rows(i)
                rowInsAziende.par("codice") = toVarchar(r("Codice"))
                rowInsAziende.par("ragioneSociale") = toVarchar(r("Ragione sociale"))
                rowInsAziende.par("codiceFiscale") = toVarchar(r("Codice Fiscale"))
                rowInsAziende.par("partitaIVA") = toVarchar(r("Partita IVA"))
                ' The id is fetched first so the same value can link the office through id_Padre.
                Dim id = RO.fnNewId
                rowInsAziende.fnEsegui(id)

                rowInsSede.par("id_Padre") = id
                ' Row 0, flagged as registered office, is the one office created per company.
                rowInsSede.par("nRiga") = 0
                rowInsSede.par("sedeLegale") = 1
                rowInsSede.par("provincia") = toVarchar(r("Prov."))
                rowInsSede.par("indirizzo") = toVarchar(r("Indirizzo"))
                rowInsSede.par("nCivico") = ""
                rowInsSede.par("comune") = toVarchar(r("Città"))
                rowInsSede.par("cap") = toVarchar(r("CAP"))
                ' Reads back the values just stored, so the lookup gets the trimmed text.
                Dim trovaCodiceIstat = ndTrovaIstat(rowInsSede.par("cap"), rowInsSede.par("comune"), rowInsSede.par("provincia"))
                rowInsSede.par("istatComune") = trovaCodiceIstat.istatComune
                rowInsSede.par("istatProvincia") = trovaCodiceIstat.istatProvincia
                rowInsSede.fnEsegui(RO.fnNewId)
            Next
            ' Nothing is committed until every row has been inserted.
            t.Commit()
        End Using
        app.msgBox("Importate " + (dt.Rows.Count - 1).ToString + " aziende", enMsgType.info, enMsgButton.ok)
    End Sub

    ''' <summary>
    ''' Empty strings are the "not found" result.
    ''' </summary>
    Class clsTrovaIstatRis
        Public istatComune As String = ""
        Public istatProvincia As String = ""
    End Class

    Private Function ndTrovaIstat(cap As String _
                                  , comune As String _
                                  , provincia As String _
                                  ) As clsTrovaIstatRis
        Dim r = New clsTrovaIstatRis
        ' Maps sheet spellings to the names used by the comuni lookup.
        If comune = "MARCO DI ROVERETO" Then comune = "MARCO"
        If comune = "VILLALAGARINA" Then comune = "VILLA LAGARINA"
        If comune = "STRAVINA - CAVEDINE" Then comune = "CAVEDINE"
        ' CAP is tried first; a single matching row settles the codes.
        Dim rowsFound = l.comuni.fnFind("cap", cap, Nothing)
        If rowsFound.Count = 1 Then
            r.istatComune = rowsFound(0)("istatComune")
            r.istatProvincia = rowsFound(0)("istatProvincia")
            Return r
        End If
        ' With a shared CAP, the first row is the default, then rows are checked by exact comune,
        ' exact frazione, and lookup name contained in the sheet name.
        If rowsFound.Count > 1 Then
            r.istatComune = rowsFound(0)("istatComune")
            r.istatProvincia = rowsFound(0)("istatProvincia")
            If CType(rowsFound(0)("comune"), String).Equals(comune, StringComparison.OrdinalIgnoreCase) Then Return r
            Dim trovato As Boolean
            Dim i As Integer
            For i = 0 To rowsFound.Count - 1
                If CType(rowsFound(i)("comune"), String).Equals(comune, StringComparison.OrdinalIgnoreCase) Then
                    r.istatComune = rowsFound(i)("istatComune")
                    r.istatProvincia = rowsFound(i)("istatProvincia")
                    Return r
                ElseIf CType(rowsFound(i)("frazione"), String).Equals(comune, StringComparison.OrdinalIgnoreCase) Then
                    r.istatComune = rowsFound(i)("istatComune")
                    r.istatProvincia = rowsFound(i)("istatProvincia")
                    Return r
                ElseIf comune.ToLower.Contains(CType(rowsFound(i)("comune"), String).ToLower) Then
                    r.istatComune = rowsFound(i)("istatComune")
                    r.istatProvincia = rowsFound(i)("istatProvincia")
                    Return r
                End If
            Next
            ' If every row for the CAP has the same codes, the first row's codes stand; otherwise
            ' a unique frazione match is tried before falling through.
            trovato = True
            For i = 1 To rowsFound.Count - 1
                If r.istatComune <> rowsFound(i)("istatComune") OrElse _
                    r.istatProvincia <> rowsFound(i)("istatProvincia") Then
                    rowsFound = l.comuni.fnFind("frazione", comune, Nothing)
                    If rowsFound.Count = 1 Then
                        r.istatComune = rowsFound(0)("istatComune")
                        r.istatProvincia = rowsFound(0)("istatProvincia")
                        Return r
                    End If
                    trovato = False
                    Exit For
                End If
            Next
            If trovato Then Return r
        End If
        ' Last resort: match by comune name, accepted only when unique or when all matches agree
        ' on both codes.
        rowsFound = l.comuni.fnFind("comune", comune, Nothing)
        If rowsFound.Count = 1 Then
            r.istatComune = rowsFound(0)("istatComune")
            r.istatProvincia = rowsFound(0)("istatProvincia")
            Return r
        End If
        If rowsFound.Count > 1 Then
            r.istatComune = rowsFound(0)("istatComune")
            r.istatProvincia = rowsFound(0)("istatProvincia")
            Dim trovato As Boolean
            trovato = True
            For i = 1 To rowsFound.Count - 1
                If r.istatComune <> rowsFound(i)("istatComune") OrElse _
                    r.istatProvincia <> rowsFound(i)("istatProvincia") Then
                    trovato = False
                    Exit For
                End If
            Next
            If trovato Then
                Return r
            End If
        End If
        Return New clsTrovaIstatRis
    End Function

    Private Function toVarchar(value As Object) As String
        ' Empty cells become ""; a cell holding a non-string value makes DirectCast throw.
        If IsDBNull(value) Then Return ""
        Return DirectCast(value, String).Trim
    End Function

    Private Sub btnImporta_Click(sender As System.Object, e As System.EventArgs) Handles btnImporta.Click
        ' A cancelled dialog imports nothing.
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fnCaricaClienti(ofd.FileName)
        End If
    End Sub
End Class
