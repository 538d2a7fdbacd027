<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScegliCaricoScarico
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnCarico = New System.Windows.Forms.ToolStripButton
        Me.btnRecupero = New System.Windows.Forms.ToolStripButton
        Me.btnScarico = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnCarico, Me.btnRecupero, Me.btnScarico})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(193, 132)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnCarico
        '
        Me.btnCarico.AutoSize = False
        Me.btnCarico.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCarico.Image = My.Resources.Resources.carico
        Me.btnCarico.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnCarico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCarico.Name = "btnCarico"
        Me.btnCarico.Size = New System.Drawing.Size(197, 40)
        Me.btnCarico.Text = "     Carico"
        '
        'btnRecupero
        '
        Me.btnRecupero.AutoSize = False
        Me.btnRecupero.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRecupero.Image = My.Resources.Resources.Icona
        Me.btnRecupero.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnRecupero.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRecupero.Name = "btnRecupero"
        Me.btnRecupero.Size = New System.Drawing.Size(197, 40)
        Me.btnRecupero.Text = "     Recupero"
        '
        'btnScarico
        '
        Me.btnScarico.AutoSize = False
        Me.btnScarico.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScarico.Image = My.Resources.Resources.scarico
        Me.btnScarico.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnScarico.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnScarico.Name = "btnScarico"
        Me.btnScarico.Size = New System.Drawing.Size(197, 40)
        Me.btnScarico.Text = "     Scarico"
        '
        'frmScegliCaricoScarico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(193, 132)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScegliCaricoScarico"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Selezionare l'operazione"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnCarico As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnScarico As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRecupero As System.Windows.Forms.ToolStripButton
End Class
