Imports nsClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVUsers
    Inherits frmModelloVista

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
        Me.dgvControl = New nsControls.ndGriglia()
        Me.pnl = New nsClient.pnlFilterVista()
        Me.mnu = New nsClient.tlsMenuVista()
        Me.sts = New nsClient.stsStatusVista()
        CType(Me.dgvControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvControl
        '
        Me.dgvControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvControl.Location = New System.Drawing.Point(0, 41)
        Me.dgvControl.Name = "dgvControl"
        Me.dgvControl.Size = New System.Drawing.Size(1008, 601)
        Me.dgvControl.TabIndex = 0
        '
        'pnl
        '
        Me.pnl.BackColor = System.Drawing.Color.DarkGray
        Me.pnl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnl.Location = New System.Drawing.Point(0, 39)
        Me.pnl.Name = "pnl"
        Me.pnl.Size = New System.Drawing.Size(1008, 2)
        Me.pnl.TabIndex = 1
        '
        'mnu
        '
        Me.mnu.btnDuplica.Name = "btnDuplica"
        Me.mnu.btnDuplica.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnElimina.Name = "btnElimina"
        Me.mnu.btnElimina.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnEsportaExcel.Name = "btnEsportaExcel"
        Me.mnu.btnEsportaExcel.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnEsportaExcel.Text = "Excel"
        Me.mnu.btnImporta.Name = "btnImporta"
        Me.mnu.btnImporta.Size = New System.Drawing.Size(82, 36)
        Me.mnu.btnModifica.Name = "btnModifica"
        Me.mnu.btnModifica.Size = New System.Drawing.Size(90, 36)
        Me.mnu.btnNuovo.Name = "btnNuovo"
        Me.mnu.btnNuovo.Size = New System.Drawing.Size(72, 36)
        Me.mnu.btnSalvaImpostazioni.Name = "btnSalvaImpostazioni"
        Me.mnu.btnSalvaImpostazioni.Size = New System.Drawing.Size(100, 36)
        Me.mnu.btnStampa.Name = "btnStampa"
        Me.mnu.btnStampa.Size = New System.Drawing.Size(83, 36)
        Me.mnu.btnStampa.Visible = False
        Me.mnu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.mnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu.btnImporta, Me.mnu.btnNuovo, Me.mnu.btnModifica, Me.mnu.btnDuplica, Me.mnu.btnElimina, Me.mnu.btnStampa, Me.mnu.btnEsportaExcel, Me.mnu.btnSalvaImpostazioni})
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
        'frmVUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 664)
        Me.Controls.Add(Me.dgvControl)
        Me.Controls.Add(Me.sts)
        Me.Controls.Add(Me.pnl)
        Me.Controls.Add(Me.mnu)
        Me.Name = "frmVUsers"
        Me.ShowIcon = False
        Me.Text = "Utenti"
        CType(Me.dgvControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvControl As nsControls.ndGriglia
    Friend WithEvents pnl As nsClient.pnlFilterVista
    Friend WithEvents mnu As nsClient.tlsMenuVista
    Friend WithEvents sts As nsClient.stsStatusVista
End Class
