Imports System.IO
Imports Xunit
Imports System.Windows.Forms

''' <summary>
''' Shared by the test classes of collection "ambiente": starts the already built SQL Server stand-in on a
''' fresh temporary database with the program's schema and data, and the nsServer host over it with
''' assemblyCustom ZENLEVIO. The server is killed when the collection ends.
''' </summary>
Public Class clsAmbiente
    Implements IDisposable

    Public ReadOnly connectionString As String
    Public ReadOnly db As ns.nsDB.clsSqlDb
    Public ReadOnly RO As nsServer.clsServer
    Private ReadOnly server As Process, fileDb As String, porta As Integer

    Public Sub New()
        Dim radice = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(radice, "stubs"))
            radice = Path.GetDirectoryName(radice.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Dim libera As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        libera.Start()
        porta = CType(libera.LocalEndpoint, Net.IPEndPoint).Port
        libera.Stop()
        ' Mono's file dialogs open on the desktop folder and stop on a message when it is missing.
        Directory.CreateDirectory(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Desktop"))
        fileDb = Path.Combine(Path.GetTempPath, Guid.NewGuid.ToString & ".db")
        Dim cartellaDb = Path.Combine(radice, "nsEcoSystem", "db")
        server = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" --port {1} --db ""{2}"" --schema ""{3}"" --data ""{4}""",
            Path.Combine(radice, "stubs", "SqlServer", "bin", "Debug", "net48", "SqlServer.exe"), porta, fileDb,
            Path.Combine(cartellaDb, "schema.sql"), Path.Combine(cartellaDb, "dati.sql"))) With {.UseShellExecute = False})
        connectionString = "Data Source=127.0.0.1," & porta & ";Initial Catalog=EcoSystem;User ID=sa;Password=x;Encrypt=False"
        db = New ns.nsDB.clsSqlDb(connectionString)
        ' The schema and data run before the server answers, so the first answered query sees the full database.
        For tentativo = 1 To 100
            Try
                db.fnExeScalar("select count(*) from _users")
                Exit For
            Catch ex As Exception When tentativo < 100
                Threading.Thread.Sleep(200)
            End Try
        Next
        RO = New nsServer.clsServer(connectionString, "ZENLEVIO")
    End Sub

    ''' <summary>
    ''' The program as its user starts it: nsEcoSystem.exe's own entry point on a UI thread of its own, with the
    ''' settings pointed at this server, logged in as prg through the login dialog. Started once.
    ''' </summary>
    Public ReadOnly Property frm As nsEcoSystem.frmAvvio
        Get
            If mFrm Is Nothing Then
                Dim config = New Uri(GetType(nsEcoSystem.frmAvvio).Assembly.CodeBase).LocalPath & ".config"
                File.WriteAllText(config, Text.RegularExpressions.Regex.Replace(File.ReadAllText(config), "127\.0\.0\.1,\d+", "127.0.0.1," & porta))
                Dim thUI As New Threading.Thread(Sub()
                                                     fnRispondi(Of nsClient.frmLogin)(Sub(f)
                                                                                          f.txtUsername.Text = "prg"
                                                                                          f.txtPassword.Text = "prg"
                                                                                          f.btnOk.PerformClick()
                                                                                      End Sub)
                                                     GetType(nsEcoSystem.frmAvvio).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
                                                 End Sub)
                thUI.SetApartmentState(Threading.ApartmentState.STA)
                thUI.IsBackground = True
                thUI.Start()
                Do Until mFrm IsNot Nothing AndAlso mFrm.Visible AndAlso mFrm.Enabled
                    Threading.Thread.Sleep(100)
                    mFrm = Application.OpenForms.OfType(Of nsEcoSystem.frmAvvio).FirstOrDefault
                Loop
            End If
            Return mFrm
        End Get
    End Property
    Private mFrm As nsEcoSystem.frmAvvio

    ''' <summary>Runs azione on the program's UI thread and waits for it, modal dialogs included.</summary>
    Public Sub fnSuUI(azione As Action)
        frm.Invoke(azione)
    End Sub

    ''' <summary>
    ''' On the UI thread, before the action that opens a modal form of type T: once it is shown, azione answers
    ''' it as a user would.
    ''' </summary>
    Public Shared Sub fnRispondi(Of T As Form)(azione As Action(Of T))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault
                                   If f Is Nothing OrElse Not f.Visible Then Exit Sub
                                   timer.Dispose()
                                   azione(f)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>The same for Mono's own modal forms (MessageBoxForm, the file dialogs' DialogForm), found by type name.</summary>
    Public Shared Sub fnRispondiNome(nomeTipo As String, azione As Action(Of Form))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso x.DialogResult = DialogResult.None AndAlso x.GetType.Name = nomeTipo)
                                   If f Is Nothing Then Exit Sub
                                   timer.Dispose()
                                   azione(f)
                               End Sub
        timer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The program ends as when its user closes it, so its forms are disposed on their own thread.
        If mFrm IsNot Nothing Then mFrm.Invoke(Sub() Application.Exit())
        server.Kill()
        server.WaitForExit()
        Data.SqlClient.SqlConnection.ClearAllPools()
        For Each f In Directory.GetFiles(Path.GetDirectoryName(fileDb), Path.GetFileName(fileDb) & "*")
            File.Delete(f)
        Next
    End Sub
End Class

<CollectionDefinition("ambiente")>
Public Class clsCollezioneAmbiente
    Implements ICollectionFixture(Of clsAmbiente)
End Class
