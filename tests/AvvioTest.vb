Imports Xunit
Imports System.Windows.Forms

''' <summary>Start and login of nsEcoSystem, as a user starts it.</summary>
<Collection("ambiente")>
Public Class AvvioTest
    Private ReadOnly a As clsAmbiente

    Public Sub New(a As clsAmbiente)
        Me.a = a
    End Sub

    <Fact>
    Public Sub prg_entra_e_vede_amministrazione_importa_e_correzioni()
        Dim amministrazione = CType(a.frm.MainMenuStrip.Items("mnuAmministrazione"), ToolStripMenuItem)
        Assert.True(amministrazione.Available)
        Assert.True(amministrazione.DropDownItems("btnImportaAziende").Available)
        Assert.True(amministrazione.DropDownItems("btnCorrezioneGiacenze").Available)
    End Sub

    <Fact>
    Public Sub password_errata_rifiutata_con_messaggio()
        Dim messaggio As String = Nothing, esito As DialogResult
        a.fnSuUI(Sub()
                     clsAmbiente.fnRispondi(Of nsClient.frmLogin)(Sub(f)
                                                                      f.txtUsername.Text = "admin"
                                                                      f.txtPassword.Text = "sbagliata"
                                                                      f.btnOk.PerformClick()
                                                                      messaggio = f.lblMessaggio.Text
                                                                      f.btnAnnulla.PerformClick()
                                                                  End Sub)
                     esito = New nsClient.frmLogin().ShowDialog()
                 End Sub)
        Assert.Equal("Utente o password errati", messaggio)
        Assert.Equal(DialogResult.Cancel, esito)
    End Sub
End Class
