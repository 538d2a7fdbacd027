<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVCaricoScarico
    Inherits frmModelloVista

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvControl = New nsControls.ndGriglia()
        Me.mnu = New nsClient.tlsMenuVista()
        Me.btnAggiorna = New System.Windows.Forms.ToolStripButton()
        Me.sts = New nsClient.stsStatusVista()
        Me.pnl = New nsClient.pnlFilterVista()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblNOperazioni = New System.Windows.Forms.Label()
        CType(Me.dgvControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnu.SuspendLayout()
        Me.pnl.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvControl
        '
        Me.dgvControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvControl.Location = New System.Drawing.Point(0, 53)
        Me.dgvControl.Name = "dgvControl"
        Me.dgvControl.Size = New System.Drawing.Size(1008, 589)
        Me.dgvControl.TabIndex = 0
        '
        'mnu
        '
        Me.mnu.btnDocumenti.AutoToolTip = False
        Me.mnu.btnDocumenti.Name = "btnDocumenti"
        Me.mnu.btnDocumenti.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnDuplica.AutoToolTip = False
        Me.mnu.btnDuplica.Name = "btnDuplica"
        Me.mnu.btnDuplica.Size = New System.Drawing.Size(77, 36)
        Me.mnu.btnElimina.AutoToolTip = False
        Me.mnu.btnElimina.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnu.btnElimina.Name = "btnElimina"
        Me.mnu.btnElimina.Size = New System.Drawing.Size(75, 36)
        Me.mnu.btnEsportaExcel.AutoToolTip = False
        Me.mnu.btnEsportaExcel.Name = "btnEsportaExcel"
        Me.mnu.btnEsportaExcel.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnEsportaExcel.Text = "Excel"
        Me.mnu.btnHelp.AutoToolTip = False
        Me.mnu.btnHelp.Name = "btnHelp"
        Me.mnu.btnHelp.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnImporta.AutoToolTip = False
        Me.mnu.btnImporta.Name = "btnImporta"
        Me.mnu.btnImporta.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnModifica.AutoToolTip = False
        Me.mnu.btnModifica.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnu.btnModifica.Name = "btnModifica"
        Me.mnu.btnModifica.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnNuovo.AutoToolTip = False
        Me.mnu.btnNuovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnu.btnNuovo.Name = "btnNuovo"
        Me.mnu.btnNuovo.Size = New System.Drawing.Size(67, 36)
        Me.mnu.btnSalvaImpostazioni.AutoToolTip = False
        Me.mnu.btnSalvaImpostazioni.Name = "btnSalvaImpostazioni"
        Me.mnu.btnSalvaImpostazioni.Size = New System.Drawing.Size(100, 36)
        Me.mnu.btnStampa.AutoToolTip = False
        Me.mnu.btnStampa.Name = "btnStampa"
        Me.mnu.btnStampa.Size = New System.Drawing.Size(130, 36)
        Me.mnu.btnStampa.Text = "Stampa formulario"
        Me.mnu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.mnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu.btnDocumenti, Me.mnu.btnHelp, Me.mnu.btnImporta, Me.mnu.btnNuovo, Me.mnu.btnModifica, Me.mnu.btnDuplica, Me.mnu.btnElimina, Me.mnu.btnStampa, Me.mnu.btnEsportaExcel, Me.mnu.btnSalvaImpostazioni, Me.btnAggiorna})
        Me.mnu.Location = New System.Drawing.Point(0, 0)
        Me.mnu.Name = "mnu"
        Me.mnu.Size = New System.Drawing.Size(1008, 30)
        Me.mnu.TabIndex = 2
        Me.mnu.Text = "TlsMenuVista1"
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Image = Global.nsEcoSystem.My.Resources.Resources.aggiorna
        Me.btnAggiorna.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAggiorna.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(73, 27)
        Me.btnAggiorna.Text = "Aggiorna"
        '
        'sts
        '
        Me.sts.lblConnesso.Name = "lblConnesso"
        Me.sts.lblConnesso.Size = New System.Drawing.Size(0, 17)
        Me.sts.Location = New System.Drawing.Point(0, 642)
        Me.sts.Name = "sts"
        Me.sts.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.sts.Size = New System.Drawing.Size(1008, 22)
        Me.sts.TabIndex = 3
        Me.sts.Text = "sts"
        '
        'pnl
        '
        Me.pnl.BackColor = System.Drawing.Color.Lavender
        Me.pnl.Controls.Add(Me.TableLayoutPanel1)
        Me.pnl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl.Location = New System.Drawing.Point(0, 30)
        Me.pnl.Name = "pnl"
        Me.pnl.Size = New System.Drawing.Size(1008, 23)
        Me.pnl.TabIndex = 1
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.AliceBlue
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNOperazioni, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(810, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(198, 23)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(157, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Numero operazioni in lista: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNOperazioni
        '
        Me.lblNOperazioni.AutoSize = True
        Me.lblNOperazioni.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNOperazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNOperazioni.Location = New System.Drawing.Point(170, 2)
        Me.lblNOperazioni.Name = "lblNOperazioni"
        Me.lblNOperazioni.Size = New System.Drawing.Size(23, 19)
        Me.lblNOperazioni.TabIndex = 5
        Me.lblNOperazioni.Text = "10"
        Me.lblNOperazioni.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '
        'frmVCaricoScarico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 664)
        Me.Controls.Add(Me.dgvControl)
        Me.Controls.Add(Me.sts)
        Me.Controls.Add(Me.pnl)
        Me.Controls.Add(Me.mnu)
        Me.Name = "frmVCaricoScarico"
        Me.ShowIcon = False
        Me.Text = "Carico / Scarico"
        CType(Me.dgvControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnu.ResumeLayout(False)
        Me.mnu.PerformLayout()
        Me.pnl.ResumeLayout(False)
        Me.pnl.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvControl As nsControls.ndGriglia
    Friend WithEvents mnu As nsClient.tlsMenuVista
    Friend WithEvents sts As nsClient.stsStatusVista
    Friend WithEvents pnl As nsClient.pnlFilterVista
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNOperazioni As System.Windows.Forms.Label
    Friend WithEvents btnAggiorna As System.Windows.Forms.ToolStripButton

End Class
