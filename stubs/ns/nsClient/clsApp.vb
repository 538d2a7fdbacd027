' Stand-in for the maker's client framework "nsClient": the client's globals (modAvvio: app, db, l, ls, RO), the
' application object clsApp with its settings, form manager and message box, the current user clsUserInfo,
' the Word printing service clsDocGest and the client database class clsSqlDb_Client.
Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Microsoft.Practices.Unity
Imports ns._Modulo
Imports nsControls
Imports nsServer.clsFunzioniCustom

Namespace nsClient

    Public Module modAvvio
        Public app As clsApp
        Public db As clsSqlDb_Client
        ''' <summary>Le tabelle di consultazione.</summary>
        Public l As clsListe
        ''' <summary>Le liste della tabella _list.</summary>
        Public ls As clsListeList
        ''' <summary>Il server (nello stesso processo) che legge, salva ed elimina i record con i hook.</summary>
        Public RO As nsServer.clsServer
    End Module

    Public Class clsListe
        Public ReadOnly aziende, comuni, cer, utenti, attivitaImpiantiDestinazione As clsSourceControlList_OnlyValue

        Public Sub New(db As ns.nsDB.clsSqlDb)
            aziende = New clsSourceControlList_OnlyValue(db, "aziende")
            comuni = New clsSourceControlList_OnlyValue(db, "comuni")
            cer = New clsSourceControlList_OnlyValue(db, "cer")
            utenti = New clsSourceControlList_OnlyValue(db, "_users")
            attivitaImpiantiDestinazione = New clsSourceControlList_OnlyValue(db, "attivitaImpiantiDestinazione")
        End Sub
    End Class

    Public Class clsListeList
        Public ReadOnly statoFisico, classePericolosita As clsSourceControlList_OnlyValue

        Public Sub New(db As ns.nsDB.clsSqlDb)
            statoFisico = New clsSourceControlList_OnlyValue(db, "_list", "statoFisico")
            classePericolosita = New clsSourceControlList_OnlyValue(db, "_list", "classePericolosita")
        End Sub
    End Class

    Public Class clsSqlDb_Client
        Inherits ns.nsDB.clsSqlDb

        Public Sub New(connectionString As String)
            MyBase.New(connectionString)
        End Sub
    End Class

    Public Enum enMsgType
        info
        yesNo
    End Enum

    Public Enum enMsgButton
        ok
        yesNo
        yes
        no
    End Enum

    Public Class clsMsgBoxRis
        Public button As enMsgButton
    End Class

    Public Class clsApp
        Public config As clsConfig
        Public ReadOnly frm As New clsFrm

        ''' <summary>L'utente collegato, dal contenitore ui.</summary>
        Public ReadOnly Property user As clsUserInfo
            Get
                Return ui.Resolve(Of clsUserInfo)()
            End Get
        End Property

        Public ReadOnly Property doc As clsDocGest
            Get
                Return ui.Resolve(Of clsDocGest)()
            End Get
        End Property

        ''' <summary>Un MessageBox; il pulsante premuto in .button.</summary>
        Public Function msgBox(testo As String, tipo As enMsgType, pulsanti As enMsgButton) As clsMsgBoxRis
            Dim r = MessageBox.Show(testo, "EcoSystem", If(pulsanti = enMsgButton.yesNo, MessageBoxButtons.YesNo, MessageBoxButtons.OK),
                                    If(tipo = enMsgType.yesNo, MessageBoxIcon.Question, MessageBoxIcon.Information))
            Return New clsMsgBoxRis With {.button = If(r = DialogResult.Yes, enMsgButton.yes, If(r = DialogResult.No, enMsgButton.no, enMsgButton.ok))}
        End Function
    End Class

    ''' <summary>Le impostazioni del programma: il suo file .config (appSettings e la stringa di connessione "db").</summary>
    Public Class clsConfig
        Private ReadOnly cfg As Configuration
        Private ReadOnly cartellaProgramma As String

        Public Sub New(programma As Reflection.Assembly)
            Dim percorso = New Uri(programma.CodeBase).LocalPath
            cartellaProgramma = IO.Path.GetDirectoryName(percorso)
            cfg = ConfigurationManager.OpenExeConfiguration(percorso)
        End Sub

        Public ReadOnly Property item(chiave As String) As String
            Get
                Return cfg.AppSettings.Settings(chiave)?.Value
            End Get
        End Property

        Public ReadOnly Property connectionString As String
            Get
                Return cfg.ConnectionStrings.ConnectionStrings("db").ConnectionString
            End Get
        End Property

        ''' <summary>La cartella dell'impostazione chiave; un percorso relativo parte dalla cartella del programma.</summary>
        Public Function fnCartella(chiave As String) As String
            Return IO.Path.Combine(cartellaProgramma, item(chiave))
        End Function
    End Class

    ''' <summary>Apre le form elenco (MDI o come scelta modale) e le form di modifica (modali).</summary>
    Public Class clsFrm

        ''' <summary>La form elenco tipo come figlia MDI di parent, o quella già aperta portata davanti.</summary>
        Public Function fnApriFormVista(parent As Form, tipo As Type, parametro As Object, chiamante As Form, b As Boolean) As frmModelloVista
            Dim f = parent.MdiChildren.OfType(Of frmModelloVista).FirstOrDefault(Function(x) x.GetType Is tipo)
            If f Is Nothing Then
                f = CType(Activator.CreateInstance(tipo), frmModelloVista)
                f.s.parametro = parametro
                f.MdiParent = parent
            End If
            f.Show()
            f.Activate()
            Return f
        End Function

        Public Function fnApriFormVista_Ricerca(tipo As Type, parametro As Object, chiamante As Form) As Long
            Return fnApriFormVista_Ricerca(tipo, parametro, Nothing, chiamante)
        End Function

        ''' <summary>La form elenco modale per scegliere una riga (solo quelle che passano filtro): il suo id, 0 se non si sceglie.</summary>
        Public Function fnApriFormVista_Ricerca(tipo As Type, parametro As Object, filtro As ns.iFilter, chiamante As Form) As Long
            Using f = CType(Activator.CreateInstance(tipo), frmModelloVista)
                f.s.parametro = parametro
                f.s.filtro = filtro
                f.s.blnRicerca = True
                f.ShowDialog(chiamante)
                Return f.s.idScelto
            End Using
        End Function

        Public Function fnApriFormMod_Modifica(nomeTabella As String, id As Long, tipo As Type, Optional b As Boolean = False, Optional parametri As Object = Nothing,
                                               Optional chiamante As Form = Nothing, Optional b2 As Boolean = False, Optional x As Object = Nothing) As DialogResult
            Return fnApriFormMod(nomeTabella, id, tipo, enTipoOperazione.Modifica, parametri, chiamante)
        End Function

        Public Function fnApriFormMod_Aggiungi(nomeTabella As String, tipo As Type, Optional parametri As Object = Nothing, Optional chiamante As Form = Nothing) As DialogResult
            Return fnApriFormMod(nomeTabella, 0, tipo, enTipoOperazione.Aggiungi, parametri, chiamante)
        End Function

        ''' <summary>La form di modifica tipo, modale, sul record id di nomeTabella (o su uno nuovo, copia di id se c'è); parametri in s.parametro.</summary>
        Friend Function fnApriFormMod(nomeTabella As String, id As Long, tipo As Type, op As enTipoOperazione, parametri As Object, chiamante As Form) As DialogResult
            Using f = CType(Activator.CreateInstance(tipo), frmModelloMod)
                f.s.nomeTabella = nomeTabella
                f.s.id = id
                f.s.tipoOperazione = op
                f.s.parametro = If(parametri, New Dictionary(Of String, Object)(New ns.ndGen.clsCaseInsensitiveEqualityComparer))
                Return f.ShowDialog(chiamante)
            End Using
        End Function
    End Class

    Public Class clsUserInfo
        Inherits nsControls.clsUserInfo

        ''' <summary>Legge la riga di _users con questo id.</summary>
        Public Overrides Sub ndCaricaDr()
            Dim cmd As New SqlCommand("select * from _users where id=@id")
            cmd.Parameters.AddWithValue("@id", id)
            dr = db.fnExeDT(cmd).Rows(0)
        End Sub
    End Class

    Public Class clsDocGest
        Inherits nsControls.clsDocGest

        ''' <summary>
        ''' Riempie il modello (un .docx della cartella cartellaModelli) con stampa, lo salva come nuovo .docx nella
        ''' cartella cartellaStampe e lo apre con il visualizzatore del sistema; se non ce n'è, dice dove si trova.
        ''' </summary>
        Public Sub fnStampa(stampa As IPrintPublishViewWordDoc, modello As String)
            Dim doc As New ns.nsOffice.clsWordDoc(IO.Path.Combine(app.config.fnCartella("cartellaModelli"), modello))
            stampa.fnFillTemplate(doc)
            stampa.fnBeforeView(doc)
            Dim cartella = app.config.fnCartella("cartellaStampe")
            IO.Directory.CreateDirectory(cartella)
            Dim percorso = IO.Path.Combine(cartella, IO.Path.GetFileNameWithoutExtension(modello) & Now.ToString("_yyyyMMdd_HHmmss_fff") & ".docx")
            doc.fnSalvaConNome(percorso)
            Try
                Process.Start(New ProcessStartInfo(percorso) With {.UseShellExecute = True})
            Catch ex As Exception
                app.msgBox("Il documento è stato salvato in " & percorso, enMsgType.info, enMsgButton.ok)
            End Try
        End Sub
    End Class

End Namespace
