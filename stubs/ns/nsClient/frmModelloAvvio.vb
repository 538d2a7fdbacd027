' Stand-in for the maker's client framework "nsClient": the MDI main form frmModelloAvvio (start-up: types in
' the container, settings, connection, login), its login dialog frmLogin and the about box frmAbout.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.Practices.Unity
Imports ns._Modulo

Namespace nsClient

    ''' <summary>La form principale MDI: al Load registra i tipi, legge le impostazioni, si collega e chiede il login.</summary>
    Public Class frmModelloAvvio
        Inherits Form

        Public Sub New()
            IsMdiContainer = True
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            fnRegisterType()
            fnInitializeApplicationReadConfig()
            fnInitializeApplicationConnect()
            ' Under Mono the main window is already on screen: it stays disabled until the login ends.
            Enabled = False
            fnLogin()
            Enabled = True
            MyBase.OnLoad(e)
        End Sub

        Protected Overridable Sub fnRegisterType()
            ui.RegisterType(Of nsControls.clsUserInfo, clsUserInfo)(New ContainerControlledLifetimeManager)
            ui.RegisterType(Of clsApp, clsApp)(New ContainerControlledLifetimeManager)
            ui.RegisterType(Of nsControls.clsDocGest, clsDocGest)(New ContainerControlledLifetimeManager)
        End Sub

        Protected Overridable Sub fnInitializeApplicationReadConfig()
            app = ui.Resolve(Of clsApp)()
            app.config = New clsConfig(Me.GetType.Assembly)
        End Sub

        Protected Overridable Sub fnInitializeApplicationConnect()
            db = New clsSqlDb_Client(app.config.connectionString)
            RO = New nsServer.clsServer(app.config.connectionString, app.config.item("assemblyCustom"))
            l = New clsListe(db)
            ls = New clsListeList(db)
        End Sub

        ''' <summary>Chiede utente e password (frmLogin); False se si annulla, altrimenti carica app.user.</summary>
        Protected Overridable Function fnLogin() As Boolean
            Using f As New frmLogin
                If f.ShowDialog() <> DialogResult.OK Then Return False
                app.user.id = f.idUtente
            End Using
            app.user.ndCaricaDr()
            Return True
        End Function
    End Class

    ''' <summary>Il login: OK verifica utente e password su _users; se sono errati lo dice in lblMessaggio e resta aperto.</summary>
    Public Class frmLogin
        Inherits Form

        Public ReadOnly txtUsername As New TextBox With {.Location = New Drawing.Point(90, 12), .Width = 160}
        Public ReadOnly txtPassword As New TextBox With {.Location = New Drawing.Point(90, 40), .Width = 160, .UseSystemPasswordChar = True}
        Public WithEvents btnOk As New Button With {.Text = "OK", .Location = New Drawing.Point(90, 96)}
        Public ReadOnly btnAnnulla As New Button With {.Text = "Annulla", .Location = New Drawing.Point(175, 96), .DialogResult = DialogResult.Cancel}
        Public ReadOnly lblMessaggio As New Label With {.Location = New Drawing.Point(12, 70), .Width = 240, .ForeColor = Drawing.Color.Red}
        ''' <summary>L'id dell'utente riconosciuto.</summary>
        Public idUtente As Long

        Public Sub New()
            Text = "Accesso"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Drawing.Size(265, 130)
            Controls.Add(New Label With {.Text = "Utente", .Location = New Drawing.Point(12, 15), .Width = 75})
            Controls.Add(New Label With {.Text = "Password", .Location = New Drawing.Point(12, 43), .Width = 75})
            Controls.AddRange({txtUsername, txtPassword, lblMessaggio, btnOk, btnAnnulla})
            AcceptButton = btnOk
            CancelButton = btnAnnulla
        End Sub

        Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
            Dim cmd As New SqlCommand("select id from _users where username=@username and password=@password")
            cmd.Parameters.AddWithValue("@username", txtUsername.Text)
            cmd.Parameters.AddWithValue("@password", txtPassword.Text)
            Dim id = db.fnExeScalar(cmd)
            If id Is Nothing OrElse IsDBNull(id) Then
                lblMessaggio.Text = "Utente o password errati"
                Return
            End If
            idUtente = CLng(id)
            DialogResult = DialogResult.OK
        End Sub
    End Class

    ''' <summary>Nome e versione del programma e il licenziatario.</summary>
    Public Class frmAbout
        Inherits Form

        Public ReadOnly lblTesto As New Label With {.Location = New Drawing.Point(12, 12), .Size = New Drawing.Size(300, 60)}

        Public Sub New(ragioneSociale As String)
            Dim programma = app.GetType.Assembly.GetName
            Text = "Informazioni"
            FormBorderStyle = FormBorderStyle.FixedDialog
            ClientSize = New Drawing.Size(325, 110)
            lblTesto.Text = programma.Name & " versione " & programma.Version.ToString & vbCrLf & vbCrLf & "Concesso in licenza a: " & ragioneSociale
            Dim btnOk As New Button With {.Text = "OK", .Location = New Drawing.Point(237, 78), .DialogResult = DialogResult.OK}
            Controls.AddRange({lblTesto, btnOk})
            AcceptButton = btnOk
        End Sub
    End Class

End Namespace
