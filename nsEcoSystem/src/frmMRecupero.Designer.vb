<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMRecupero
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
        Me.dataRegistrazione = New nsControls.ndTextBox()
        Me.nRegistrazione = New nsControls.ndTextBox()
        Me.nFormulario = New nsControls.ndTextBox()
        Me.dataFormulario = New nsControls.ndTextBox()
        Me.CER = New nsControls.ndTextBox()
        Me.descrizioneCER = New nsControls.ndTextBox()
        Me.statoFisico = New nsControls.ndComboBox()
        Me.quantitaKg = New nsControls.ndTextBox()
        Me.id_Aziende__Pro = New nsControls.ndTextBox()
        Me.proCodiceFiscale = New nsControls.ndTextBox()
        Me.proRagioneSociale = New nsControls.ndTextBox()
        Me.proAutAlbo = New nsControls.ndTextBox()
        Me.proAutAlboData = New nsControls.ndTextBox()
        Me.proIndirizzo = New nsControls.ndTextBox()
        Me.proNCivico = New nsControls.ndTextBox()
        Me.proCAP = New nsControls.ndTextBox()
        Me.proComune = New nsControls.ndTextBox()
        Me.proProvincia = New nsControls.ndTextBox()
        Me.proIstatComune = New nsControls.ndTextBox()
        Me.proIstatProvincia = New nsControls.ndTextBox()
        Me.annotazioni = New nsControls.ndTextBox()
        Me.formulari_recuperi = New nsControls.ndGriglia()
        CType(Me.formulari_recuperi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dataRegistrazione
        '
        Me.dataRegistrazione.Location = New System.Drawing.Point(6, 6)
        Me.dataRegistrazione.Name = "dataRegistrazione"
        Me.dataRegistrazione.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.dataRegistrazione.ndLblText = "Data registrazione"
        Me.dataRegistrazione.ndLblWidth = 120
        Me.dataRegistrazione.Size = New System.Drawing.Size(300, 20)
        Me.dataRegistrazione.TabIndex = 0
        '
        'nRegistrazione
        '
        Me.nRegistrazione.Location = New System.Drawing.Point(380, 6)
        Me.nRegistrazione.Name = "nRegistrazione"
        Me.nRegistrazione.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.nRegistrazione.ndLblText = "N. registrazione"
        Me.nRegistrazione.ndLblWidth = 120
        Me.nRegistrazione.Size = New System.Drawing.Size(300, 20)
        Me.nRegistrazione.TabIndex = 1
        '
        'nFormulario
        '
        Me.nFormulario.Location = New System.Drawing.Point(6, 32)
        Me.nFormulario.Name = "nFormulario"
        Me.nFormulario.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.nFormulario.ndLblText = "N. formulario"
        Me.nFormulario.ndLblWidth = 120
        Me.nFormulario.Size = New System.Drawing.Size(300, 20)
        Me.nFormulario.TabIndex = 2
        '
        'dataFormulario
        '
        Me.dataFormulario.Location = New System.Drawing.Point(380, 32)
        Me.dataFormulario.Name = "dataFormulario"
        Me.dataFormulario.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.dataFormulario.ndLblText = "Data formulario"
        Me.dataFormulario.ndLblWidth = 120
        Me.dataFormulario.Size = New System.Drawing.Size(300, 20)
        Me.dataFormulario.TabIndex = 3
        '
        'CER
        '
        Me.CER.Location = New System.Drawing.Point(6, 58)
        Me.CER.Name = "CER"
        Me.CER.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.CER.ndLblText = "CER"
        Me.CER.ndLblWidth = 120
        Me.CER.ndSfoglia = True
        Me.CER.Size = New System.Drawing.Size(300, 20)
        Me.CER.TabIndex = 4
        '
        'descrizioneCER
        '
        Me.descrizioneCER.Location = New System.Drawing.Point(6, 84)
        Me.descrizioneCER.Name = "descrizioneCER"
        Me.descrizioneCER.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.descrizioneCER.ndLblText = "Descrizione CER"
        Me.descrizioneCER.ndLblWidth = 120
        Me.descrizioneCER.Size = New System.Drawing.Size(674, 20)
        Me.descrizioneCER.TabIndex = 5
        '
        'statoFisico
        '
        Me.statoFisico.Location = New System.Drawing.Point(6, 110)
        Me.statoFisico.Name = "statoFisico"
        Me.statoFisico.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.statoFisico.ndLblText = "Stato fisico"
        Me.statoFisico.ndLblWidth = 120
        Me.statoFisico.Size = New System.Drawing.Size(300, 22)
        Me.statoFisico.TabIndex = 6
        '
        'quantitaKg
        '
        Me.quantitaKg.Location = New System.Drawing.Point(380, 110)
        Me.quantitaKg.Name = "quantitaKg"
        Me.quantitaKg.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.quantitaKg.ndLblText = "Quantità (Kg)"
        Me.quantitaKg.ndLblWidth = 120
        Me.quantitaKg.Size = New System.Drawing.Size(300, 20)
        Me.quantitaKg.TabIndex = 7
        '
        'id_Aziende__Pro
        '
        Me.id_Aziende__Pro.Location = New System.Drawing.Point(6, 140)
        Me.id_Aziende__Pro.Name = "id_Aziende__Pro"
        Me.id_Aziende__Pro.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.id_Aziende__Pro.ndLblText = "Cliente"
        Me.id_Aziende__Pro.ndLblWidth = 120
        Me.id_Aziende__Pro.ndSfoglia = True
        Me.id_Aziende__Pro.Size = New System.Drawing.Size(674, 20)
        Me.id_Aziende__Pro.TabIndex = 8
        '
        'proCodiceFiscale
        '
        Me.proCodiceFiscale.Location = New System.Drawing.Point(380, 166)
        Me.proCodiceFiscale.Name = "proCodiceFiscale"
        Me.proCodiceFiscale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proCodiceFiscale.ndLblText = "Codice fiscale"
        Me.proCodiceFiscale.ndLblWidth = 120
        Me.proCodiceFiscale.Size = New System.Drawing.Size(300, 20)
        Me.proCodiceFiscale.TabIndex = 10
        '
        'proRagioneSociale
        '
        Me.proRagioneSociale.Location = New System.Drawing.Point(6, 166)
        Me.proRagioneSociale.Name = "proRagioneSociale"
        Me.proRagioneSociale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proRagioneSociale.ndLblText = "Ragione sociale"
        Me.proRagioneSociale.ndLblWidth = 120
        Me.proRagioneSociale.Size = New System.Drawing.Size(300, 20)
        Me.proRagioneSociale.TabIndex = 9
        '
        'proAutAlbo
        '
        Me.proAutAlbo.Location = New System.Drawing.Point(6, 192)
        Me.proAutAlbo.Name = "proAutAlbo"
        Me.proAutAlbo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proAutAlbo.ndLblText = "Aut. albo"
        Me.proAutAlbo.ndLblWidth = 120
        Me.proAutAlbo.Size = New System.Drawing.Size(300, 20)
        Me.proAutAlbo.TabIndex = 11
        '
        'proAutAlboData
        '
        Me.proAutAlboData.Location = New System.Drawing.Point(380, 192)
        Me.proAutAlboData.Name = "proAutAlboData"
        Me.proAutAlboData.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proAutAlboData.ndLblText = "Data aut. albo"
        Me.proAutAlboData.ndLblWidth = 120
        Me.proAutAlboData.Size = New System.Drawing.Size(300, 20)
        Me.proAutAlboData.TabIndex = 12
        '
        'proIndirizzo
        '
        Me.proIndirizzo.Location = New System.Drawing.Point(6, 218)
        Me.proIndirizzo.Name = "proIndirizzo"
        Me.proIndirizzo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proIndirizzo.ndLblText = "Indirizzo"
        Me.proIndirizzo.ndLblWidth = 120
        Me.proIndirizzo.Size = New System.Drawing.Size(300, 20)
        Me.proIndirizzo.TabIndex = 13
        '
        'proNCivico
        '
        Me.proNCivico.Location = New System.Drawing.Point(380, 218)
        Me.proNCivico.Name = "proNCivico"
        Me.proNCivico.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proNCivico.ndLblText = "N. civico"
        Me.proNCivico.ndLblWidth = 120
        Me.proNCivico.Size = New System.Drawing.Size(300, 20)
        Me.proNCivico.TabIndex = 14
        '
        'proCAP
        '
        Me.proCAP.Location = New System.Drawing.Point(6, 244)
        Me.proCAP.Name = "proCAP"
        Me.proCAP.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proCAP.ndLblText = "CAP"
        Me.proCAP.ndLblWidth = 120
        Me.proCAP.Size = New System.Drawing.Size(300, 20)
        Me.proCAP.TabIndex = 15
        '
        'proComune
        '
        Me.proComune.Location = New System.Drawing.Point(380, 244)
        Me.proComune.Name = "proComune"
        Me.proComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proComune.ndLblText = "Comune"
        Me.proComune.ndLblWidth = 120
        Me.proComune.Size = New System.Drawing.Size(300, 20)
        Me.proComune.TabIndex = 16
        '
        'proProvincia
        '
        Me.proProvincia.Location = New System.Drawing.Point(6, 270)
        Me.proProvincia.Name = "proProvincia"
        Me.proProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proProvincia.ndLblText = "Provincia"
        Me.proProvincia.ndLblWidth = 120
        Me.proProvincia.Size = New System.Drawing.Size(300, 20)
        Me.proProvincia.TabIndex = 17
        '
        'proIstatComune
        '
        Me.proIstatComune.Location = New System.Drawing.Point(380, 270)
        Me.proIstatComune.Name = "proIstatComune"
        Me.proIstatComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proIstatComune.ndLblText = "Istat comune"
        Me.proIstatComune.ndLblWidth = 120
        Me.proIstatComune.Size = New System.Drawing.Size(300, 20)
        Me.proIstatComune.TabIndex = 18
        '
        'proIstatProvincia
        '
        Me.proIstatProvincia.Location = New System.Drawing.Point(6, 296)
        Me.proIstatProvincia.Name = "proIstatProvincia"
        Me.proIstatProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proIstatProvincia.ndLblText = "Istat provincia"
        Me.proIstatProvincia.ndLblWidth = 120
        Me.proIstatProvincia.Size = New System.Drawing.Size(300, 20)
        Me.proIstatProvincia.TabIndex = 19
        '
        'annotazioni
        '
        Me.annotazioni.Location = New System.Drawing.Point(6, 322)
        Me.annotazioni.Name = "annotazioni"
        Me.annotazioni.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.annotazioni.ndLblText = "Annotazioni"
        Me.annotazioni.ndLblWidth = 120
        Me.annotazioni.ndMultiLine = True
        Me.annotazioni.Size = New System.Drawing.Size(674, 50)
        Me.annotazioni.TabIndex = 20
        '
        'formulari_recuperi
        '
        Me.formulari_recuperi.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.formulari_recuperi.Location = New System.Drawing.Point(6, 380)
        Me.formulari_recuperi.Name = "formulari_recuperi"
        Me.formulari_recuperi.Size = New System.Drawing.Size(674, 160)
        Me.formulari_recuperi.TabIndex = 21
        '
        'frmMRecupero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 580)
        Me.Controls.Add(Me.dataRegistrazione)
        Me.Controls.Add(Me.nRegistrazione)
        Me.Controls.Add(Me.nFormulario)
        Me.Controls.Add(Me.dataFormulario)
        Me.Controls.Add(Me.CER)
        Me.Controls.Add(Me.descrizioneCER)
        Me.Controls.Add(Me.statoFisico)
        Me.Controls.Add(Me.quantitaKg)
        Me.Controls.Add(Me.id_Aziende__Pro)
        Me.Controls.Add(Me.proCodiceFiscale)
        Me.Controls.Add(Me.proRagioneSociale)
        Me.Controls.Add(Me.proAutAlbo)
        Me.Controls.Add(Me.proAutAlboData)
        Me.Controls.Add(Me.proIndirizzo)
        Me.Controls.Add(Me.proNCivico)
        Me.Controls.Add(Me.proCAP)
        Me.Controls.Add(Me.proComune)
        Me.Controls.Add(Me.proProvincia)
        Me.Controls.Add(Me.proIstatComune)
        Me.Controls.Add(Me.proIstatProvincia)
        Me.Controls.Add(Me.annotazioni)
        Me.Controls.Add(Me.formulari_recuperi)
        Me.Name = "frmMRecupero"
        Me.Text = "Operazione di RECUPERO"
        CType(Me.formulari_recuperi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dataRegistrazione As nsControls.ndTextBox
    Friend WithEvents nRegistrazione As nsControls.ndTextBox
    Friend WithEvents nFormulario As nsControls.ndTextBox
    Friend WithEvents dataFormulario As nsControls.ndTextBox
    Friend WithEvents CER As nsControls.ndTextBox
    Friend WithEvents descrizioneCER As nsControls.ndTextBox
    Friend WithEvents statoFisico As nsControls.ndComboBox
    Friend WithEvents quantitaKg As nsControls.ndTextBox
    Friend WithEvents id_Aziende__Pro As nsControls.ndTextBox
    Friend WithEvents proCodiceFiscale As nsControls.ndTextBox
    Friend WithEvents proRagioneSociale As nsControls.ndTextBox
    Friend WithEvents proAutAlbo As nsControls.ndTextBox
    Friend WithEvents proAutAlboData As nsControls.ndTextBox
    Friend WithEvents proIndirizzo As nsControls.ndTextBox
    Friend WithEvents proNCivico As nsControls.ndTextBox
    Friend WithEvents proCAP As nsControls.ndTextBox
    Friend WithEvents proComune As nsControls.ndTextBox
    Friend WithEvents proProvincia As nsControls.ndTextBox
    Friend WithEvents proIstatComune As nsControls.ndTextBox
    Friend WithEvents proIstatProvincia As nsControls.ndTextBox
    Friend WithEvents annotazioni As nsControls.ndTextBox
    Friend WithEvents formulari_recuperi As nsControls.ndGriglia

End Class
