<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMAziende
    Inherits nsEcoSystem.frmModelloMod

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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabAzienda = New System.Windows.Forms.TabControl()
        Me.azienda = New System.Windows.Forms.TabPage()
        Me.sedi = New System.Windows.Forms.TabPage()
        Me.aziende_sedi = New nsControls.ndGriglia()
        Me.codice = New nsControls.ndTextBox()
        Me.ragioneSociale = New nsControls.ndTextBox()
        Me.codiceFiscale = New nsControls.ndTextBox()
        Me.partitaIVA = New nsControls.ndTextBox()
        Me.autAlbo = New nsControls.ndTextBox()
        Me.autAlboData = New nsControls.ndTextBox()
        Me.tabAzienda.SuspendLayout()
        Me.azienda.SuspendLayout()
        Me.sedi.SuspendLayout()
        CType(Me.aziende_sedi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabAzienda
        '
        Me.tabAzienda.Controls.Add(Me.azienda)
        Me.tabAzienda.Controls.Add(Me.sedi)
        Me.tabAzienda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAzienda.Name = "tabAzienda"
        Me.tabAzienda.SelectedIndex = 0
        Me.tabAzienda.TabIndex = 0
        '
        'azienda

        Me.azienda.Controls.Add(Me.autAlboData)
        Me.azienda.Controls.Add(Me.autAlbo)
        Me.azienda.Controls.Add(Me.partitaIVA)
        Me.azienda.Controls.Add(Me.codiceFiscale)
        Me.azienda.Controls.Add(Me.ragioneSociale)
        Me.azienda.Controls.Add(Me.codice)
        Me.azienda.Name = "azienda"
        Me.azienda.Padding = New System.Windows.Forms.Padding(3)
        Me.azienda.Text = "Azienda"
        Me.azienda.UseVisualStyleBackColor = True
        '
        'sedi
        '
        Me.sedi.Controls.Add(Me.aziende_sedi)
        Me.sedi.Name = "sedi"
        Me.sedi.Padding = New System.Windows.Forms.Padding(3)
        Me.sedi.Text = "Sedi"
        Me.sedi.UseVisualStyleBackColor = True
        '
        'aziende_sedi
        '
        Me.aziende_sedi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.aziende_sedi.Name = "aziende_sedi"
        Me.aziende_sedi.TabIndex = 0
        '
        'codice
        '
        Me.codice.Location = New System.Drawing.Point(6, 6)
        Me.codice.Name = "codice"
        Me.codice.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.codice.ndLblText = "Codice"
        Me.codice.ndLblWidth = 120
        Me.codice.Size = New System.Drawing.Size(300, 20)
        Me.codice.TabIndex = 0
        '
        'ragioneSociale
        '
        Me.ragioneSociale.Location = New System.Drawing.Point(6, 32)
        Me.ragioneSociale.Name = "ragioneSociale"
        Me.ragioneSociale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ragioneSociale.ndLblText = "Ragione sociale"
        Me.ragioneSociale.ndLblWidth = 120
        Me.ragioneSociale.Size = New System.Drawing.Size(486, 20)
        Me.ragioneSociale.TabIndex = 1
        '
        'codiceFiscale
        '
        Me.codiceFiscale.Location = New System.Drawing.Point(6, 58)
        Me.codiceFiscale.Name = "codiceFiscale"
        Me.codiceFiscale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.codiceFiscale.ndLblText = "Codice fiscale"
        Me.codiceFiscale.ndLblWidth = 120
        Me.codiceFiscale.Size = New System.Drawing.Size(300, 20)
        Me.codiceFiscale.TabIndex = 2
        '
        'partitaIVA
        '
        Me.partitaIVA.Location = New System.Drawing.Point(6, 84)
        Me.partitaIVA.Name = "partitaIVA"
        Me.partitaIVA.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.partitaIVA.ndLblText = "Partita IVA"
        Me.partitaIVA.ndLblWidth = 120
        Me.partitaIVA.Size = New System.Drawing.Size(300, 20)
        Me.partitaIVA.TabIndex = 3
        '
        'autAlbo
        '
        Me.autAlbo.Location = New System.Drawing.Point(6, 110)
        Me.autAlbo.Name = "autAlbo"
        Me.autAlbo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.autAlbo.ndLblText = "Aut. albo"
        Me.autAlbo.ndLblWidth = 120
        Me.autAlbo.Size = New System.Drawing.Size(300, 20)
        Me.autAlbo.TabIndex = 4
        '
        'autAlboData
        '
        Me.autAlboData.Location = New System.Drawing.Point(6, 136)
        Me.autAlboData.Name = "autAlboData"
        Me.autAlboData.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.autAlboData.ndLblText = "Data aut. albo"
        Me.autAlboData.ndLblWidth = 120
        Me.autAlboData.Size = New System.Drawing.Size(300, 20)
        Me.autAlboData.TabIndex = 5
        '
        'frmMAziende
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 300)
        Me.Controls.Add(Me.tabAzienda)
        Me.Name = "frmMAziende"
        Me.Text = "Azienda"
        Me.Controls.SetChildIndex(Me.tabAzienda, 0)
        Me.tabAzienda.ResumeLayout(False)
        Me.azienda.ResumeLayout(False)
        Me.sedi.ResumeLayout(False)
        CType(Me.aziende_sedi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabAzienda As System.Windows.Forms.TabControl
    Friend WithEvents azienda As System.Windows.Forms.TabPage
    Friend WithEvents sedi As System.Windows.Forms.TabPage
    Friend WithEvents aziende_sedi As nsControls.ndGriglia
    Friend WithEvents codice As nsControls.ndTextBox
    Friend WithEvents ragioneSociale As nsControls.ndTextBox
    Friend WithEvents codiceFiscale As nsControls.ndTextBox
    Friend WithEvents partitaIVA As nsControls.ndTextBox
    Friend WithEvents autAlbo As nsControls.ndTextBox
    Friend WithEvents autAlboData As nsControls.ndTextBox
End Class
