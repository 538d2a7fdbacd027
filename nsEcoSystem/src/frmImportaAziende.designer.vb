<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportaAziende
    Inherits System.Windows.Forms.Form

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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnImporta = New System.Windows.Forms.Button()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.pb = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'btnElimina
        '
        Me.btnElimina.Location = New System.Drawing.Point(70, 12)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(259, 23)
        Me.btnElimina.TabIndex = 0
        Me.btnElimina.Text = "Elimina tutte le aziende in anagrafica"
        Me.btnElimina.UseVisualStyleBackColor = True
        '
        'btnImporta
        '
        Me.btnImporta.Location = New System.Drawing.Point(70, 61)
        Me.btnImporta.Name = "btnImporta"
        Me.btnImporta.Size = New System.Drawing.Size(330, 23)
        Me.btnImporta.TabIndex = 1
        Me.btnImporta.Text = "Importa aziende (il foglio Excel deve chiamarsi 'clienti')"
        Me.btnImporta.UseVisualStyleBackColor = True
        '
        'pb
        '
        Me.pb.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pb.Location = New System.Drawing.Point(0, 353)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(619, 23)
        Me.pb.TabIndex = 2
        '
        'frmImportaAziende
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 376)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.btnImporta)
        Me.Controls.Add(Me.btnElimina)
        Me.Name = "frmImportaAziende"
        Me.Text = "Importazione aziende"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnImporta As System.Windows.Forms.Button
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pb As System.Windows.Forms.ProgressBar
End Class
