<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVAziende
    Inherits nsEcoSystem.frmModelloVista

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
        Me.dgvControl = New nsControls.ndGriglia
        Me.mnu = New nsClient.tlsMenuVista
        Me.sts = New nsClient.stsStatusVista
        Me.pnl = New nsClient.pnlFilterVista
        Me.fltRagioneSociale = New nsControls.ndTextBoxFilter
        Me.Label2 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNAziende = New System.Windows.Forms.Label
        Me.tlpContatori = New System.Windows.Forms.TableLayoutPanel
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDipInForza = New System.Windows.Forms.Label
        Me.btnAggiorna = New System.Windows.Forms.ToolStripButton
        CType(Me.dgvControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnu.SuspendLayout()
        Me.pnl.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.tlpContatori.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvControl
        '
        Me.dgvControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvControl.Location = New System.Drawing.Point(0, 82)
        Me.dgvControl.Name = "dgvControl"
        Me.dgvControl.Size = New System.Drawing.Size(1008, 560)
        Me.dgvControl.TabIndex = 1
        '
        'mnu
        '
        Me.mnu.btnDocumenti.AutoToolTip = False
        Me.mnu.btnDocumenti.Name = "btnDocumenti"
        Me.mnu.btnDocumenti.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnDuplica.AutoToolTip = False
        Me.mnu.btnDuplica.Name = "btnDuplica"
        Me.mnu.btnDuplica.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnElimina.AutoToolTip = False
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
        Me.mnu.btnModifica.Name = "btnModifica"
        Me.mnu.btnModifica.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnNuovo.AutoToolTip = False
        Me.mnu.btnNuovo.Name = "btnNuovo"
        Me.mnu.btnNuovo.Size = New System.Drawing.Size(67, 36)
        Me.mnu.btnSalvaImpostazioni.AutoToolTip = False
        Me.mnu.btnSalvaImpostazioni.Name = "btnSalvaImpostazioni"
        Me.mnu.btnSalvaImpostazioni.Size = New System.Drawing.Size(100, 36)
        Me.mnu.btnStampa.AutoToolTip = False
        Me.mnu.btnStampa.Name = "btnStampa"
        Me.mnu.btnStampa.Size = New System.Drawing.Size(79, 36)
        Me.mnu.btnStampa.Visible = False
        Me.mnu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.mnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu.btnDocumenti, Me.mnu.btnHelp, Me.mnu.btnImporta, Me.mnu.btnNuovo, Me.mnu.btnModifica, Me.mnu.btnDuplica, Me.mnu.btnElimina, Me.mnu.btnStampa, Me.mnu.btnEsportaExcel, Me.mnu.btnSalvaImpostazioni, Me.btnAggiorna})
        Me.mnu.Location = New System.Drawing.Point(0, 0)
        Me.mnu.Name = "mnu"
        Me.mnu.Size = New System.Drawing.Size(1008, 39)
        Me.mnu.TabIndex = 2
        Me.mnu.Text = "TlsMenuVista1"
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
        Me.pnl.Controls.Add(Me.fltRagioneSociale)
        Me.pnl.Controls.Add(Me.Label2)
        Me.pnl.Controls.Add(Me.TableLayoutPanel1)
        Me.pnl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl.Location = New System.Drawing.Point(0, 39)
        Me.pnl.Name = "pnl"
        Me.pnl.Size = New System.Drawing.Size(1008, 43)
        Me.pnl.TabIndex = 0
        '
        'fltRagioneSociale
        '
        Me.fltRagioneSociale.Location = New System.Drawing.Point(107, 11)
        Me.fltRagioneSociale.Name = "fltRagioneSociale"
        Me.fltRagioneSociale.ndCustom = False
        Me.fltRagioneSociale.ndNomeCampo = "ragioneSociale"
        Me.fltRagioneSociale.ndTipoFiltro = nsControls.ndTextBoxFilter.enTipoFiltro.LIKE
        Me.fltRagioneSociale.Size = New System.Drawing.Size(258, 20)
        Me.fltRagioneSociale.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 43)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "  Ragione sociale:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.AliceBlue
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblNAziende, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(824, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(184, 43)
        Me.TableLayoutPanel1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 39)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Numero aziende in lista: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNAziende
        '
        Me.lblNAziende.AutoSize = True
        Me.lblNAziende.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblNAziende.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNAziende.Location = New System.Drawing.Point(156, 2)
        Me.lblNAziende.Name = "lblNAziende"
        Me.lblNAziende.Size = New System.Drawing.Size(23, 39)
        Me.lblNAziende.TabIndex = 5
        Me.lblNAziende.Text = "10"
        Me.lblNAziende.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tlpContatori
        '
        Me.tlpContatori.AutoSize = True
        Me.tlpContatori.BackColor = System.Drawing.Color.AliceBlue
        Me.tlpContatori.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Inset
        Me.tlpContatori.ColumnCount = 2
        Me.tlpContatori.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpContatori.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpContatori.Controls.Add(Me.Label3, 0, 0)
        Me.tlpContatori.Location = New System.Drawing.Point(0, 0)
        Me.tlpContatori.Name = "tlpContatori"
        Me.tlpContatori.RowCount = 1
        Me.tlpContatori.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpContatori.Size = New System.Drawing.Size(200, 100)
        Me.tlpContatori.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 96)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Numero di dipendenti dimessi:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDipInForza
        '
        Me.lblDipInForza.AutoSize = True
        Me.lblDipInForza.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDipInForza.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDipInForza.Location = New System.Drawing.Point(188, 12)
        Me.lblDipInForza.Name = "lblDipInForza"
        Me.lblDipInForza.Size = New System.Drawing.Size(23, 9)
        Me.lblDipInForza.TabIndex = 3
        Me.lblDipInForza.Text = "10"
        Me.lblDipInForza.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAggiorna
        '
        Me.btnAggiorna.Image = My.Resources.Resources.aggiorna
        Me.btnAggiorna.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAggiorna.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.Size = New System.Drawing.Size(73, 36)
        Me.btnAggiorna.Text = "Aggiorna"
        '
        'frmVAziende
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 664)
        Me.Controls.Add(Me.dgvControl)
        Me.Controls.Add(Me.sts)
        Me.Controls.Add(Me.pnl)
        Me.Controls.Add(Me.mnu)
        Me.Name = "frmVAziende"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aziende"
        CType(Me.dgvControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnu.ResumeLayout(False)
        Me.mnu.PerformLayout()
        Me.pnl.ResumeLayout(False)
        Me.pnl.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.tlpContatori.ResumeLayout(False)
        Me.tlpContatori.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvControl As nsControls.ndGriglia
    Friend WithEvents mnu As nsClient.tlsMenuVista
    Friend WithEvents sts As nsClient.stsStatusVista
    Friend WithEvents pnl As nsClient.pnlFilterVista
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNAziende As System.Windows.Forms.Label
    Friend WithEvents tlpContatori As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDipInForza As System.Windows.Forms.Label
    Friend WithEvents fltRagioneSociale As nsControls.ndTextBoxFilter
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAggiorna As System.Windows.Forms.ToolStripButton
End Class
