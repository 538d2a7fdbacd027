<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnnullaStampaRegCS
    Inherits System.Windows.Forms.Form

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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnAnnullaStampa = New System.Windows.Forms.ToolStripButton()
        Me.btnAnnulla = New System.Windows.Forms.ToolStripButton()
        Me.anno = New nsControls.ndTextBox()
        Me.optDa = New System.Windows.Forms.RadioButton()
        Me.daN = New nsControls.ndTextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnAnnullaStampa, Me.btnAnnulla})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 74)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(392, 39)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnAnnullaStampa
        '
        Me.btnAnnullaStampa.Image = My.Resources.Resources.frmVStampa
        Me.btnAnnullaStampa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAnnullaStampa.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAnnullaStampa.Name = "btnAnnullaStampa"
        Me.btnAnnullaStampa.Size = New System.Drawing.Size(116, 36)
        Me.btnAnnullaStampa.Text = "Annulla stampa"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Image = My.Resources.Resources.frmMAnnulla
        Me.btnAnnulla.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAnnulla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(75, 36)
        Me.btnAnnulla.Text = "Annulla"
        '
        'anno
        '
        Me.anno.BackColor = System.Drawing.Color.Transparent
        Me.anno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.anno.Location = New System.Drawing.Point(129, 7)
        Me.anno.Name = "anno"
        Me.anno.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.anno.ndLblText = "Anno"
        Me.anno.ndLblWidth = 40
        Me.anno.ndTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.anno.Size = New System.Drawing.Size(135, 20)
        Me.anno.TabIndex = 0
        Me.anno.TabStop = False
        '
        'optDa
        '
        Me.optDa.AutoSize = True
        Me.optDa.Checked = True
        Me.optDa.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDa.Location = New System.Drawing.Point(12, 41)
        Me.optDa.Name = "optDa"
        Me.optDa.Size = New System.Drawing.Size(221, 17)
        Me.optDa.TabIndex = 3
        Me.optDa.TabStop = True
        Me.optDa.Text = "Annulla la stampa delle operazioni"
        Me.optDa.UseVisualStyleBackColor = True
        '
        'daN
        '
        Me.daN.BackColor = System.Drawing.Color.Transparent
        Me.daN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.daN.Location = New System.Drawing.Point(239, 38)
        Me.daN.Name = "daN"
        Me.daN.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.daN.ndLblText = "dalla N."
        Me.daN.ndLblWidth = 55
        Me.daN.ndTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.daN.Size = New System.Drawing.Size(126, 20)
        Me.daN.TabIndex = 4
        '
        'frmAnnullaStampaRegCS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(392, 113)
        Me.Controls.Add(Me.daN)
        Me.Controls.Add(Me.optDa)
        Me.Controls.Add(Me.anno)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmAnnullaStampaRegCS"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa registro carico/scarico"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnAnnullaStampa As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAnnulla As System.Windows.Forms.ToolStripButton
    Friend WithEvents anno As nsControls.ndTextBox
    Friend WithEvents optDa As System.Windows.Forms.RadioButton
    Friend WithEvents daN As nsControls.ndTextBox
End Class
