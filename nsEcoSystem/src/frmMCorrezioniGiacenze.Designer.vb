<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMCorrezioniGiacenze
    Inherits frmModelloMod

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.data = New nsControls.ndTextBox()
        Me.cer = New nsControls.ndTextBox()
        Me.quantitaKg = New nsControls.ndTextBox()
        Me.SuspendLayout()
        '
        'data
        '
        Me.data.BackColor = System.Drawing.Color.Transparent
        Me.data.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.data.Location = New System.Drawing.Point(12, 12)
        Me.data.Name = "data"
        Me.data.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.data.ndLblText = "Data"
        Me.data.Size = New System.Drawing.Size(547, 20)
        Me.data.TabIndex = 0
        '
        'cer
        '
        Me.cer.BackColor = System.Drawing.Color.Transparent
        Me.cer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cer.Location = New System.Drawing.Point(12, 38)
        Me.cer.Name = "cer"
        Me.cer.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.cer.ndLblText = "CER"
        Me.cer.Size = New System.Drawing.Size(547, 20)
        Me.cer.TabIndex = 2
        '
        'quantitaKg
        '
        Me.quantitaKg.BackColor = System.Drawing.Color.Transparent
        Me.quantitaKg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantitaKg.Location = New System.Drawing.Point(12, 64)
        Me.quantitaKg.Name = "quantitaKg"
        Me.quantitaKg.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.quantitaKg.ndLblText = "Quantità (Kg)"
        Me.quantitaKg.ndLblWidth = 120
        Me.quantitaKg.Size = New System.Drawing.Size(221, 20)
        Me.quantitaKg.TabIndex = 7
        '
        'frmMCorrezioniGiacenze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 529)
        Me.Controls.Add(Me.quantitaKg)
        Me.Controls.Add(Me.cer)
        Me.Controls.Add(Me.data)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMCorrezioniGiacenze"
        Me.Text = "Correzione giacenza"
        Me.Controls.SetChildIndex(Me.data, 0)
        Me.Controls.SetChildIndex(Me.cer, 0)
        Me.Controls.SetChildIndex(Me.quantitaKg, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents data As nsControls.ndTextBox
    Friend WithEvents cer As nsControls.ndTextBox
    Friend WithEvents quantitaKg As nsControls.ndTextBox
End Class
