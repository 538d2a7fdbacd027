Public Class frmMAziende

    Protected Overrides Sub fnAssocia()
        MyBase.fnAssocia()
        ' The "sedi" parameter opens the form on the sites page.
        If DirectCast(s.parametro, Dictionary(Of String, Object)).ContainsKey("sedi") Then
            tabAzienda.SelectedTab = sedi
        End If
    End Sub

End Class
