' Shared helpers used by the forms. One formats an address string. Two refresh open MDI child
' views. The ndGiacenza overloads compute a stock quantity per cer code from the vRegistroCS
' movements plus correzioniGiacenze, optionally leaving out given record ids.
Imports nsControls, nsClient, ns
Imports System.Data, System.Data.SqlClient

Public Module modFunzioni


    ''' <summary>
    ''' For example, ("A","5","C","D","P") gives "A, 5 C D (P)". An empty nCivico drops the ", 5"
    ''' part, but the other parts are always added, even when empty.
    ''' </summary>
    Public Function calcolaIndirizzo(ByVal ind As String, ByVal nCivico As String, ByVal cap As String, ByVal comune As String, ByVal provincia As String) As String
        calcolaIndirizzo = ind
        If Not nCivico = "" Then calcolaIndirizzo += ", " & nCivico
        calcolaIndirizzo += " " & cap & " " & comune & " (" & provincia & ")"

        Return calcolaIndirizzo
    End Function

    ''' <summary>
    ''' Only the first open frmVCaricoScarico child is refreshed; Exit Sub stops the search there.
    ''' </summary>
    Public Sub aggiornaRegistroCS(ByVal frmAvvio As frmAvvio)
        For i As Int32 = 0 To frmAvvio.MdiChildren.Length - 1
            If TypeOf frmAvvio.MdiChildren(i) Is frmVCaricoScarico Then
                Dim f As frmVCaricoScarico = frmAvvio.MdiChildren(i)
                f.dgv.fnRefresh()

                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' TypeOf also matches subclasses, so every open child view derived from frmModelloVista is
    ''' refreshed, not just the first.
    ''' </summary>
    Public Sub aggiorna(ByVal frmAvvio As frmAvvio)

        For i As Int32 = 0 To frmAvvio.MdiChildren.Length - 1
            If TypeOf frmAvvio.MdiChildren(i) Is frmModelloVista Then

                Dim f As frmModelloVista = frmAvvio.MdiChildren(i)
                f.dgv.fnRefresh()
            End If

        Next
    End Sub

    Public Function ndGiacenza(ByVal cer As String) As Decimal
        Dim lstIdDaEscludere As New generic.List(Of Long)

        Return ndGiacenza(cer, lstIdDaEscludere)
    End Function

    ''' <summary>
    ''' Leaves the single given record id out of the register sum.
    ''' </summary>
    Public Function ndGiacenza(ByVal cer As String, ByVal id As Long) As Decimal
        Dim lstIdDaEscludere As New generic.List(Of Long)
        lstIdDaEscludere.Add(id)
        Return ndGiacenza(cer, lstIdDaEscludere)
    End Function

    Public Function ndGiacenza(ByVal cer As String, ByVal lstIdDaEscludere As System.Collections.Generic.List(Of Long)) As Decimal
        ndGiacenza = 0

        ' An empty list gets -1 so the NOT IN list always has an entry. This changes the caller's
        ' list.
        If lstIdDaEscludere.Count = 0 Then
            lstIdDaEscludere.Add(-1)
        End If

        Dim inStr As String = lstIdDaEscludere.ndToString()
        ' tipoRecord 0 adds and any other value subtracts, and the verified kg is used when
        ' present. Example: a record of 100 with tipoRecord 0, then one of 30 (verified 28) with
        ' another tipoRecord, gives 72. The group by returns one row, or none when nothing
        ' matches.
        Dim sql As String = "select sum((case tipoRecord when 0 then 1 else -1 end) * (case when quantitaKgVerificato is not null then quantitaKgVerificato else quantitaKg end)) as tot from vRegistroCS where id not in " & inStr & " and cer=@cer group by cer"
        Using cn As SqlConnection = nsClient.modAvvio.db.fnOpenCn
            Dim cmd As SqlCommand = New SqlCommand(sql, cn)

            cmd.Parameters.Add("@cer", SqlDbType.VarChar).Value = cer
            ' If no row matches, the fallback 0D is used.
            ndGiacenza = nvl(cmd.ndExeScalar, 0D)

            'correzioni
            cmd.CommandText = "Select sum(quantitaKg) from correzioniGiacenze where cer=@cer"
            ndGiacenza += nvl(cmd.ndExeScalar, 0D)

            Return ndGiacenza
        End Using 'SQlConnection
    End Function

End Module
