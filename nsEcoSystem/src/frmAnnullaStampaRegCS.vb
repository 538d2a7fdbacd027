''' <summary>
''' Form for undoing the numbering of the load/unload register for one year, either for the whole
''' year or from a chosen registration number onwards. Load builds a one-row DataTable with columns
''' anno and daN and hands it to both input controls. The confirm handler reads the values back from
''' that same row, checks them and calls annullaOperazioni, which does all database changes in one
''' transaction. Load must therefore run before the confirm button is used.
''' </summary>
Public Class frmAnnullaStampaRegCS
    Dim dt As New DataTable

    Private Sub frmAnnullaStampaRegCS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dt.Columns.Add("anno", GetType(Integer))
        dt.Columns.Add("daN", GetType(Integer))
        Dim r As DataRow = dt.NewRow
        ' The proposed year comes from the latest registration date among numbered records, with
        ' today's date passed as the alternative value.
        Dim data As Date = ns._object.nvl(nsClient.modAvvio.db.fnExeScalar("Select Max(dataRegistrazione) from formulari where nRegistrazione is not null"), Now.Date)
        r("anno") = data.Year
        dt.Rows.Add(r)

        Dim dati As New ns.nsDB.clsDati("stampa")
        ' Both controls get the same clsDati wrapping row 0 of dt, so the click handler reads
        ' their values from that row.
        dati.lstRecord.Add(dt.Rows(0))
        anno.fnInitialize(dati)
        anno.fnAssocia(dati, "stampa", 0)
        anno.setValoriIniziali
        anno.ndObbligatorio = True
        anno.ndAggAutomatico = True
        anno.fnAggiornaAspetto()
        anno.ndDigitazioneConsentita = False

        daN.fnInitialize(dati)
        daN.fnAssocia(dati, "stampa", 0)
        daN.setValoriIniziali
        daN.ndObbligatorio = True
        daN.ndAggAutomatico = True
        daN.fnAggiornaAspetto()
    End Sub

    Private Sub btnAnnullaStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnullaStampa.Click
        If MsgBox("Sicuro di voler annullare la stampa del registro di carico/scarico?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Attenzione") = MsgBoxResult.Yes Then
            Dim r As DataRow = dt.Rows(0)
            If anno.getErr.tipo Then
                MsgBox("Correggere prima gli errori (campi in rosso).", MsgBoxStyle.Exclamation, "Attenzione")
            Else
                ' Only the current or previous year passes. For example, if the current year is Y,
                ' then Y and Y-1 are accepted and Y-2 is refused.
                If r.Item("anno") <> Now.Year AndAlso r.Item("anno") <> Now.Year - 1 Then
                    MsgBox("Anno non valido.", MsgBoxStyle.Exclamation, "Attenzione")
                Else
                    ' daN is validated only when optDa is checked. Otherwise 0 is passed, and
                    ' since nRegistrazione>=0 matches every numbered record, the whole year is
                    ' undone.
                    If optDa.Checked Then
                        If daN.getErr.tipo Then
                            MsgBox("Correggere prima gli errori (campi in rosso).", MsgBoxStyle.Exclamation, "Attenzione")
                            Exit Sub
                        End If
                        annullaOperazioni(r.Item("anno"), r.Item("daN"))
                    Else
                        annullaOperazioni(r.Item("anno"), 0)
                    End If
                    Me.Close()
                End If
            End If
        End If

    End Sub

    Private Sub bttAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Finds the register ids for the year with nRegistrazione at or above daN. Records with a NULL
    ''' number never match the comparison.
    ''' </summary>
    Private Sub annullaOperazioni(ByVal anno As Integer, ByVal daN As Integer)
        Dim da As New Date(anno, 1, 1)
        Dim a As New Date(anno, 12, 31)
        Using cn As SqlClient.SqlConnection = nsClient.modAvvio.db.fnOpenCn
            Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
            Dim cmd As New SqlClient.SqlCommand("", cn, tr)

            cmd.CommandText = "Select id from vRegistroCS where nRegistrazione>=@daN and dataRegistrazione between @da and @a"

            cmd.Parameters.Add("@da", SqlDbType.DateTime).Value = da
            cmd.Parameters.Add("@a", SqlDbType.DateTime).Value = a
            cmd.Parameters.Add("@daN", SqlDbType.Int).Value = daN
            Dim dt As DataTable = nsClient.modAvvio.db.fnExeDT(cmd)
            ' The ids are joined into text that is spliced after IN. If nothing matched, every
            ' update is skipped and only the commit runs.
            Dim lista As String = ns._datatable.ndToString(dt, "id")
            If lista <> "" Then
                ' scarico completamente disfatto nei carichi
                cmd.CommandText = "Update formulari set scaricatoCompletamente=0 where scaricatoCompletamente=1 and exists (Select * from riferimentiCarichi RC where RC.id_formulari__C=formulari.id and RC.id_Formulari__S in " & lista & ")"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "Update formulari_recuperi set scaricatoCompletamente=0 where scaricatoCompletamente=1 and exists (Select * from riferimentiCarichi RC where RC.id_formulari__C=formulari_recuperi.id and RC.id_Formulari__S in " & lista & ")"
                cmd.ExecuteNonQuery()
                ' eliminare lo scarico completamente se esso è annullato
                cmd.CommandText = "Update formulari set scaricatoCompletamente=0 where scaricatoCompletamente=1 and id in " & lista
                cmd.ExecuteNonQuery()
                cmd.CommandText = "Update formulari_recuperi set scaricatoCompletamente=0 where scaricatoCompletamente=1 and id in " & lista
                cmd.ExecuteNonQuery()
                ' eliminare i carichi operazioni che sono =>di n != dai carichi operazioni cui sono associati
                cmd.CommandText = "delete riferimentiCarichi where id_formulari__S in " & lista
                cmd.ExecuteNonQuery()
                ' disfare la numerazione
                cmd.CommandText = "Update formulari set nRegistrazione=NULL,stringaCarico='' where id in " & lista
                cmd.ExecuteNonQuery()
                ' disfare la numerazione
                cmd.CommandText = "Update formulari_recuperi set nRegistrazione__R=NULL where id in " & lista
                cmd.ExecuteNonQuery()
            End If
            ' Nothing is committed if any statement throws first, since the connection is then
            ' disposed without Commit.
            tr.Commit()
        End Using
    End Sub
End Class
