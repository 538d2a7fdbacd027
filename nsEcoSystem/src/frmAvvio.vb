' Acts as the main startup window over nsClient.frmModelloAvvio. It extends the base startup steps
' to register local user, document and application classes in the Unity container, then recasts
' the shared app object to the local clsApp once configuration is read. After a successful base
' login it sets administrative controls from the user's flags and opens a .NET Remoting proxy. The
' remaining handlers open list views through app.frm or show modal dialogs.
Imports nsControls
Imports System.Windows.Forms
Imports nsClient
Imports System.Data.Common

Public Class frmAvvio
    Inherits nsClient.frmModelloAvvio

    Protected Overrides Sub fnRegisterType()
        MyBase.fnRegisterType()
        ' Both the nsControls and nsClient types map to the same local class; the
        ' container-controlled lifetime makes repeated resolves of one registration return one
        ' instance.
        ui.RegisterType(Of nsControls.clsUserInfo, clsUserInfo)(New Microsoft.Practices.Unity.ContainerControlledLifetimeManager())
        ui.RegisterType(Of nsClient.clsUserInfo, clsUserInfo)(New Microsoft.Practices.Unity.ContainerControlledLifetimeManager())
        ui.RegisterType(Of nsControls.clsDocGest, clsDocGest)(New Microsoft.Practices.Unity.ContainerControlledLifetimeManager())
        ui.RegisterType(Of nsClient.clsDocGest, clsDocGest)(New Microsoft.Practices.Unity.ContainerControlledLifetimeManager())
        ui.RegisterType(Of nsClient.clsApp, clsApp)(New Microsoft.Practices.Unity.ContainerControlledLifetimeManager())

    End Sub

    Protected Overrides Sub fnInitializeApplicationReadConfig()
        MyBase.fnInitializeApplicationReadConfig()
        ' DirectCast throws InvalidCastException when the base step's app object is not a clsApp.
        app = DirectCast(nsClient.app, clsApp)
    End Sub

    Protected Overrides Sub fnInitializeApplicationConnect()
        MyBase.fnInitializeApplicationConnect()
    End Sub

    Protected Overrides Function fnLogin() As Boolean
        ' A failed base login ends the application and returns False before any control is set or
        ' the proxy is created.
        If Not MyBase.fnLogin() Then
            Application.Exit()
            Exit Function
        End If

        mnuAmministrazione.Visible = app.user.isAdmin
        ' The import and stock-correction buttons depend only on isPrg, independently of the admin
        ' menu.
        If app.user.isPrg() Then
            btnImportaAziende.Visible = True
            btnCorrezioneGiacenze.Visible = True
        Else
            btnImportaAziende.Visible = False
            btnCorrezioneGiacenze.Visible = False
        End If

        ROFP = CType(Runtime.Remoting.RemotingServices.Connect(GetType(ZENLEVIO.clsFP), "tcp://" & app.config.item("nomeServer") & ":" & app.config.item("portaServer") & "/remObjectFP"), ZENLEVIO.clsFP)

    End Function


    Private Sub btnUsers_Click(sender As Object, e As EventArgs) Handles btnUsers.Click
        app.frm.fnApriFormVista(Me, GetType(frmVUsers), Nothing, Me, False)
    End Sub

    Private Sub btnAziende_Click(sender As Object, e As EventArgs) Handles btnAziende.Click
        app.frm.fnApriFormVista(Me, GetType(frmVAziende), Nothing, Me, False)
    End Sub


    Private Sub btnCaricoScarico_Click(sender As Object, e As EventArgs) Handles btnCaricoScarico.Click
        app.frm.fnApriFormVista(Me, GetType(frmVCaricoScarico), Nothing, Me, False)
    End Sub


    Private Sub btnDatiAzienda_Click(sender As Object, e As EventArgs) Handles btnDatiAzienda.Click

        ' Edits the row whose id comes first from defaultValue.
        Dim idDatiAzienda As Long = db.fnExeScalar("Select id from defaultValue")
        app.frm.fnApriFormMod_Modifica("defaultValue", idDatiAzienda, GetType(frmMDefaultValue), False, Nothing, Me, True, Nothing)

    End Sub
    Private Sub btnAnnullaStampaRegistro_Click(sender As Object, e As EventArgs) Handles btnAnnullaStampaRegistro.Click
        Dim f As New frmAnnullaStampaRegCS
        f.ShowDialog()
        ' The register is refreshed after the dialog closes, whatever was chosen in it.
        aggiornaRegistroCS(Me)
    End Sub

    Private Sub btnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        Dim ragSoc As String = nvl(db.fnExeScalar("Select ragioneSociale from defaultValue"), "")
        Dim f As New frmAbout(ragSoc)
        f.ShowDialog()
    End Sub

    Private Sub btnImportaAziende_Click(sender As Object, e As EventArgs) Handles btnImportaAziende.Click
        Dim f As New frmImportaAziende
        f.ShowDialog()
    End Sub

    Private Sub btnGiacenze_Click(sender As Object, e As EventArgs) Handles btnGiacenze.Click
        app.frm.fnApriFormVista(Me, GetType(frmVGiacenze), Nothing, Me, False)
    End Sub

    Private Sub btnCarichi_Click(sender As Object, e As EventArgs) Handles btnCarichi.Click
        app.frm.fnApriFormVista(Me, GetType(frmVCarichi), Nothing, Me, False)
    End Sub

    Private Sub btnCorrezioneGiacenze_Click(sender As Object, e As EventArgs) Handles btnCorrezioneGiacenze.Click
        app.frm.fnApriFormVista(Me, GetType(frmVCorrezioniGiacenze), Nothing, Me, False)
    End Sub

    Private Sub btnCreaFileMud_Click(sender As Object, e As EventArgs) Handles btnCreaFileMud.Click
        modMUD.ndCrea(sfd)
    End Sub

End Class
