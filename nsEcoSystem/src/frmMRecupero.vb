''' <summary>
''' A recupero (formulari with tipoRecord 1): the waste taken in from a customer and its recovery rows
''' (formulari_recuperi), each row with a cer__R a load of the register.
''' </summary>
Public Class frmMRecupero

    Protected Overrides Sub fnInitialize()
        MyBase.fnInitialize()
        id_Aziende__Pro.setList(l.aziende, True, "ragioneSociale", Nothing, Nothing, False)
        statoFisico.setList(ls.statoFisico, True, "value", Nothing, Nothing, "id", False, False)
    End Sub

    Protected Overrides Sub fnAssocia()
        MyBase.fnAssocia()
        formulari_recuperi.Columns("scaricatoCompletamente").Visible = False
    End Sub

    Private Sub CER_evIcoSfogliaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CER.evIcoSfogliaClick
        frmMCaricoScarico.fnScegliCER(Me)
    End Sub

    Private Sub id_Aziende__Pro_evIcoSfogliaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles id_Aziende__Pro.evIcoSfogliaClick
        frmMCaricoScarico.fnScegliAzienda(Me, sender)
    End Sub

End Class
