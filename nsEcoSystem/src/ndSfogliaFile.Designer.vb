<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ndSfogliaFile
  Inherits System.Windows.Forms.UserControl
  Implements System.ComponentModel.ISupportInitialize


  'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    Me.ndNomeFile = New nsControls.ndTextBox
    Me.btnApri = New System.Windows.Forms.Button
    Me.dlgFile = New System.Windows.Forms.OpenFileDialog
    Me.SuspendLayout()
    '
    'ndNomeFile
    '
    Me.ndNomeFile.BackColor = System.Drawing.Color.Transparent
    Me.ndNomeFile.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ndNomeFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ndNomeFile.Location = New System.Drawing.Point(0, 0)
    Me.ndNomeFile.Name = "ndNomeFile"
    Me.ndNomeFile.ndDigitazioneConsentita = False
    Me.ndNomeFile.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
    Me.ndNomeFile.ndLblText = Nothing
    Me.ndNomeFile.ndSfoglia = True
    Me.ndNomeFile.ndTextAlign = System.Windows.Forms.HorizontalAlignment.Left
    Me.ndNomeFile.Size = New System.Drawing.Size(502, 20)
    Me.ndNomeFile.TabIndex = 4
    '
    'btnApri
    '
    Me.btnApri.Dock = System.Windows.Forms.DockStyle.Right
    Me.btnApri.Location = New System.Drawing.Point(502, 0)
    Me.btnApri.Margin = New System.Windows.Forms.Padding(3, 3, 25, 3)
    Me.btnApri.Name = "btnApri"
    Me.btnApri.Size = New System.Drawing.Size(34, 24)
    Me.btnApri.TabIndex = 5
    Me.btnApri.Text = "Apri"
    Me.btnApri.UseVisualStyleBackColor = True
    '
    'dlgFile
    '
    Me.dlgFile.DefaultExt = "pdf"
    Me.dlgFile.Filter = "Model Files|*.pdf;*.tif"
    '
    'ndSfogliaFile
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.ndNomeFile)
    Me.Controls.Add(Me.btnApri)
    Me.Name = "ndSfogliaFile"
    Me.Size = New System.Drawing.Size(536, 24)
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnApri As System.Windows.Forms.Button
  Friend WithEvents dlgFile As System.Windows.Forms.OpenFileDialog
  Public WithEvents ndNomeFile As nsControls.ndTextBox

End Class
