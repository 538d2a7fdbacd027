<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAvvio
    Inherits nsClient.frmModelloAvvio

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAvvio))
        Me.NdMenuStrip1 = New nsControls.menuStripExt()
        Me.btnAziende = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCaricoScarico = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGiacenze = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCarichi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAmministrazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnDatiAzienda = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnAnnullaStampaRegistro = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnImportaAziende = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnCorrezioneGiacenze = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.btnCreaFileMud = New System.Windows.Forms.ToolStripMenuItem()
        Me.NdMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'NdMenuStrip1
        '
        Me.NdMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAziende, Me.btnCaricoScarico, Me.btnGiacenze, Me.btnCarichi, Me.mnuAmministrazione, Me.btnInfo})
        Me.NdMenuStrip1.Location = New System.Drawing.Point(0, 28)
        Me.NdMenuStrip1.Name = "NdMenuStrip1"
        Me.NdMenuStrip1.Size = New System.Drawing.Size(992, 40)
        Me.NdMenuStrip1.TabIndex = 4
        Me.NdMenuStrip1.Text = "NdMenuStrip1"
        '
        'btnAziende
        '
        Me.btnAziende.Image = Global.nsEcoSystem.My.Resources.Resources.frmVApri
        Me.btnAziende.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAziende.Name = "btnAziende"
        Me.btnAziende.Size = New System.Drawing.Size(89, 36)
        Me.btnAziende.Text = "Aziende"
        '
        'btnCaricoScarico
        '
        Me.btnCaricoScarico.Image = Global.nsEcoSystem.My.Resources.Resources.CaricoScarico
        Me.btnCaricoScarico.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCaricoScarico.Name = "btnCaricoScarico"
        Me.btnCaricoScarico.Size = New System.Drawing.Size(125, 36)
        Me.btnCaricoScarico.Text = "Carico / Scarico"
        '
        'btnGiacenze
        '
        Me.btnGiacenze.Image = Global.nsEcoSystem.My.Resources.Resources.Icona
        Me.btnGiacenze.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnGiacenze.Name = "btnGiacenze"
        Me.btnGiacenze.Size = New System.Drawing.Size(94, 36)
        Me.btnGiacenze.Text = "Giacenze"
        '
        'btnCarichi
        '
        Me.btnCarichi.Name = "btnCarichi"
        Me.btnCarichi.Size = New System.Drawing.Size(82, 36)
        Me.btnCarichi.Text = "Totale carichi"
        '
        'mnuAmministrazione
        '
        Me.mnuAmministrazione.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnUsers, Me.btnDatiAzienda, Me.btnAnnullaStampaRegistro, Me.btnImportaAziende, Me.btnCorrezioneGiacenze, Me.btnCreaFileMud})
        Me.mnuAmministrazione.Image = Global.nsEcoSystem.My.Resources.Resources.Amministrazione
        Me.mnuAmministrazione.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuAmministrazione.Name = "mnuAmministrazione"
        Me.mnuAmministrazione.Size = New System.Drawing.Size(128, 36)
        Me.mnuAmministrazione.Text = "Amministrazione"
        '
        'btnUsers
        '
        Me.btnUsers.Name = "btnUsers"
        Me.btnUsers.Size = New System.Drawing.Size(187, 22)
        Me.btnUsers.Text = "Utenti"
        '
        'btnDatiAzienda
        '
        Me.btnDatiAzienda.Name = "btnDatiAzienda"
        Me.btnDatiAzienda.Size = New System.Drawing.Size(187, 22)
        Me.btnDatiAzienda.Text = "Dati azienda"
        '
        'btnAnnullaStampaRegistro
        '
        Me.btnAnnullaStampaRegistro.Name = "btnAnnullaStampaRegistro"
        Me.btnAnnullaStampaRegistro.Size = New System.Drawing.Size(187, 22)
        Me.btnAnnullaStampaRegistro.Text = "Annulla stampa registro"
        '
        'btnImportaAziende
        '
        Me.btnImportaAziende.Name = "btnImportaAziende"
        Me.btnImportaAziende.Size = New System.Drawing.Size(187, 22)
        Me.btnImportaAziende.Text = "Importa aziende"
        Me.btnImportaAziende.Visible = False
        '
        'btnCorrezioneGiacenze
        '
        Me.btnCorrezioneGiacenze.Name = "btnCorrezioneGiacenze"
        Me.btnCorrezioneGiacenze.Size = New System.Drawing.Size(187, 22)
        Me.btnCorrezioneGiacenze.Text = "Correzione giacenze"
        Me.btnCorrezioneGiacenze.Visible = False
        '
        'btnInfo
        '
        Me.btnInfo.Image = Global.nsEcoSystem.My.Resources.Resources._59
        Me.btnInfo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(110, 36)
        Me.btnInfo.Text = "Informazioni"
        '
        'sfd
        '
        Me.sfd.AddExtension = False
        '
        'btnCreaFileMud
        '
        Me.btnCreaFileMud.Name = "btnCreaFileMud"
        Me.btnCreaFileMud.Size = New System.Drawing.Size(187, 22)
        Me.btnCreaFileMud.Text = "Crea file MUD"
        '
        'frmAvvio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(992, 686)
        Me.Controls.Add(Me.NdMenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.NdMenuStrip1
        Me.Name = "frmAvvio"
        Me.Text = "EcoSystem (Gestione rifiuti - recupero)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Controls.SetChildIndex(Me.NdMenuStrip1, 0)
        Me.NdMenuStrip1.ResumeLayout(False)
        Me.NdMenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NdMenuStrip1 As nsControls.menuStripExt
    Friend WithEvents mnuAmministrazione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnUsers As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAziende As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnGiacenze As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDatiAzienda As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAnnullaStampaRegistro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnImportaAziende As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCaricoScarico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCarichi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCorrezioneGiacenze As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sfd As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnCreaFileMud As System.Windows.Forms.ToolStripMenuItem

End Class
