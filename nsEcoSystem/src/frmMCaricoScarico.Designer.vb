<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMCaricoScarico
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
        Me.id_Aziende__Des = New nsControls.ndTextBox()
        Me.tabIndirizzi = New System.Windows.Forms.TabControl()
        Me.produttore = New System.Windows.Forms.TabPage()
        Me.proAutAlboData = New nsControls.ndTextBox()
        Me.proAutAlbo = New nsControls.ndTextBox()
        Me.proCodiceFiscale = New nsControls.ndTextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.proIstatProvincia = New nsControls.ndTextBox()
        Me.proIstatComune = New nsControls.ndTextBox()
        Me.proNCivico = New nsControls.ndTextBox()
        Me.proProvincia = New nsControls.ndTextBox()
        Me.proComune = New nsControls.ndTextBox()
        Me.proCAP = New nsControls.ndTextBox()
        Me.proIndirizzo = New nsControls.ndTextBox()
        Me.proRagioneSociale = New nsControls.ndTextBox()
        Me.destinatario = New System.Windows.Forms.TabPage()
        Me.desAutAlboData = New nsControls.ndTextBox()
        Me.desAutAlbo = New nsControls.ndTextBox()
        Me.desCodiceFiscale = New nsControls.ndTextBox()
        Me.grpDestinazione = New System.Windows.Forms.GroupBox()
        Me.desIstatProvincia = New nsControls.ndTextBox()
        Me.desIstatComune = New nsControls.ndTextBox()
        Me.desNCivico = New nsControls.ndTextBox()
        Me.desProvincia = New nsControls.ndTextBox()
        Me.desComune = New nsControls.ndTextBox()
        Me.desCAP = New nsControls.ndTextBox()
        Me.desIndirizzo = New nsControls.ndTextBox()
        Me.desRagioneSociale = New nsControls.ndTextBox()
        Me.trasportatore = New System.Windows.Forms.TabPage()
        Me.traStabilimento = New nsControls.ndTextBox()
        Me.traContoProprio = New nsControls.ndCheckBox()
        Me.traAutAlboData = New nsControls.ndTextBox()
        Me.traAutAlbo = New nsControls.ndTextBox()
        Me.traCodiceFiscale = New nsControls.ndTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.traIstatProvincia = New nsControls.ndTextBox()
        Me.traIstatComune = New nsControls.ndTextBox()
        Me.traNCivico = New nsControls.ndTextBox()
        Me.traProvincia = New nsControls.ndTextBox()
        Me.traComune = New nsControls.ndTextBox()
        Me.traCAP = New nsControls.ndTextBox()
        Me.traIndirizzo = New nsControls.ndTextBox()
        Me.traRagioneSociale = New nsControls.ndTextBox()
        Me.intermediario = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.intIstatProvincia = New nsControls.ndTextBox()
        Me.intIstatComune = New nsControls.ndTextBox()
        Me.intNCivico = New nsControls.ndTextBox()
        Me.intProvincia = New nsControls.ndTextBox()
        Me.intComune = New nsControls.ndTextBox()
        Me.intCAP = New nsControls.ndTextBox()
        Me.intIndirizzo = New nsControls.ndTextBox()
        Me.intAutAlboData = New nsControls.ndTextBox()
        Me.intAutAlbo = New nsControls.ndTextBox()
        Me.intCodiceFiscale = New nsControls.ndTextBox()
        Me.intRagioneSociale = New nsControls.ndTextBox()
        Me.id_Aziende__Tra = New nsControls.ndTextBox()
        Me.id_Aziende__Int = New nsControls.ndTextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.NdTextBox1 = New nsControls.ndTextBox()
        Me.NdTextBox2 = New nsControls.ndTextBox()
        Me.NdTextBox3 = New nsControls.ndTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.NdTextBox4 = New nsControls.ndTextBox()
        Me.NdTextBox5 = New nsControls.ndTextBox()
        Me.NdTextBox6 = New nsControls.ndTextBox()
        Me.NdTextBox7 = New nsControls.ndTextBox()
        Me.NdTextBox8 = New nsControls.ndTextBox()
        Me.NdTextBox9 = New nsControls.ndTextBox()
        Me.NdTextBox10 = New nsControls.ndTextBox()
        Me.NdTextBox11 = New nsControls.ndTextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.NdTextBox12 = New nsControls.ndTextBox()
        Me.NdTextBox13 = New nsControls.ndTextBox()
        Me.NdTextBox14 = New nsControls.ndTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.NdTextBox15 = New nsControls.ndTextBox()
        Me.NdTextBox16 = New nsControls.ndTextBox()
        Me.NdTextBox17 = New nsControls.ndTextBox()
        Me.NdTextBox18 = New nsControls.ndTextBox()
        Me.NdTextBox19 = New nsControls.ndTextBox()
        Me.NdTextBox20 = New nsControls.ndTextBox()
        Me.NdTextBox21 = New nsControls.ndTextBox()
        Me.NdTextBox22 = New nsControls.ndTextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.nFormulario = New nsControls.ndTextBox()
        Me.dataFormulario = New nsControls.ndTextBox()
        Me.nRegistrazione = New nsControls.ndTextBox()
        Me.dataRegistrazione = New nsControls.ndTextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.lblGiacenza = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.percorso = New nsControls.ndTextBox()
        Me.quantitaKgVerificato = New nsControls.ndTextBox()
        Me.pesoDaVerificare = New nsControls.ndCheckBox()
        Me.quantitaMc = New nsControls.ndTextBox()
        Me.quantitaLitri = New nsControls.ndTextBox()
        Me.quantitaKg = New nsControls.ndTextBox()
        Me.carChimicoFisiche = New nsControls.ndTextBox()
        Me.nColli = New nsControls.ndTextBox()
        Me.classePericolosita = New nsControls.ndComboBox()
        Me.statoFisico = New nsControls.ndComboBox()
        Me.descrizioneCER = New nsControls.ndTextBox()
        Me.CER = New nsControls.ndTextBox()
        Me.traTarga = New nsControls.ndTextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.codAttivitaDest = New nsControls.ndComboBox()
        Me.normativaADR = New nsControls.ndCheckBox()
        Me.traDataInizioTrasporto = New nsControls.ndTextBox()
        Me.traCognomeNome = New nsControls.ndTextBox()
        Me.traTargaRimorchio = New nsControls.ndTextBox()
        Me.annotazioni = New nsControls.ndTextBox()
        Me.id_Aziende__Pro = New nsControls.ndTextBox()
        Me.stringaCarico = New nsControls.ndTextBox()
        Me.tabIndirizzi.SuspendLayout()
        Me.produttore.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.destinatario.SuspendLayout()
        Me.grpDestinazione.SuspendLayout()
        Me.trasportatore.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.intermediario.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'id_Aziende__Des
        '
        Me.id_Aziende__Des.BackColor = System.Drawing.Color.Transparent
        Me.id_Aziende__Des.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id_Aziende__Des.Location = New System.Drawing.Point(12, 142)
        Me.id_Aziende__Des.Name = "id_Aziende__Des"
        Me.id_Aziende__Des.ndDigitazioneConsentita = False
        Me.id_Aziende__Des.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.id_Aziende__Des.ndLblText = "Destinatario"
        Me.id_Aziende__Des.ndLblWidth = 120
        Me.id_Aziende__Des.ndSfoglia = True
        Me.id_Aziende__Des.Size = New System.Drawing.Size(423, 20)
        Me.id_Aziende__Des.TabIndex = 5
        '
        'tabIndirizzi
        '
        Me.tabIndirizzi.Controls.Add(Me.produttore)
        Me.tabIndirizzi.Controls.Add(Me.destinatario)
        Me.tabIndirizzi.Controls.Add(Me.trasportatore)
        Me.tabIndirizzi.Controls.Add(Me.intermediario)
        Me.tabIndirizzi.Location = New System.Drawing.Point(441, 12)
        Me.tabIndirizzi.Name = "tabIndirizzi"
        Me.tabIndirizzi.SelectedIndex = 0
        Me.tabIndirizzi.Size = New System.Drawing.Size(521, 273)
        Me.tabIndirizzi.TabIndex = 10
        Me.tabIndirizzi.TabStop = False
        '
        'produttore
        '
        Me.produttore.BackColor = System.Drawing.Color.White
        Me.produttore.Controls.Add(Me.proAutAlboData)
        Me.produttore.Controls.Add(Me.proAutAlbo)
        Me.produttore.Controls.Add(Me.proCodiceFiscale)
        Me.produttore.Controls.Add(Me.GroupBox7)
        Me.produttore.Controls.Add(Me.proRagioneSociale)
        Me.produttore.Location = New System.Drawing.Point(4, 22)
        Me.produttore.Name = "produttore"
        Me.produttore.Padding = New System.Windows.Forms.Padding(3)
        Me.produttore.Size = New System.Drawing.Size(513, 247)
        Me.produttore.TabIndex = 3
        Me.produttore.Text = "Dati Produttore"
        '
        'proAutAlboData
        '
        Me.proAutAlboData.BackColor = System.Drawing.Color.Transparent
        Me.proAutAlboData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proAutAlboData.Location = New System.Drawing.Point(323, 62)
        Me.proAutAlboData.Name = "proAutAlboData"
        Me.proAutAlboData.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proAutAlboData.ndLblText = "del"
        Me.proAutAlboData.ndLblWidth = 30
        Me.proAutAlboData.Size = New System.Drawing.Size(169, 20)
        Me.proAutAlboData.TabIndex = 3
        '
        'proAutAlbo
        '
        Me.proAutAlbo.BackColor = System.Drawing.Color.Transparent
        Me.proAutAlbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proAutAlbo.Location = New System.Drawing.Point(6, 62)
        Me.proAutAlbo.Name = "proAutAlbo"
        Me.proAutAlbo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proAutAlbo.ndLblText = "N. Autorizzazione / Albo"
        Me.proAutAlbo.Size = New System.Drawing.Size(311, 20)
        Me.proAutAlbo.TabIndex = 2
        '
        'proCodiceFiscale
        '
        Me.proCodiceFiscale.BackColor = System.Drawing.Color.Transparent
        Me.proCodiceFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proCodiceFiscale.Location = New System.Drawing.Point(6, 34)
        Me.proCodiceFiscale.Name = "proCodiceFiscale"
        Me.proCodiceFiscale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proCodiceFiscale.ndLblText = "Codice fiscale"
        Me.proCodiceFiscale.Size = New System.Drawing.Size(485, 20)
        Me.proCodiceFiscale.TabIndex = 1
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.proIstatProvincia)
        Me.GroupBox7.Controls.Add(Me.proIstatComune)
        Me.GroupBox7.Controls.Add(Me.proNCivico)
        Me.GroupBox7.Controls.Add(Me.proProvincia)
        Me.GroupBox7.Controls.Add(Me.proComune)
        Me.GroupBox7.Controls.Add(Me.proCAP)
        Me.GroupBox7.Controls.Add(Me.proIndirizzo)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 90)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(494, 103)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Luogo di produzione"
        '
        'proIstatProvincia
        '
        Me.proIstatProvincia.BackColor = System.Drawing.Color.Transparent
        Me.proIstatProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proIstatProvincia.Location = New System.Drawing.Point(284, 75)
        Me.proIstatProvincia.Name = "proIstatProvincia"
        Me.proIstatProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proIstatProvincia.ndLblText = "Istat provincia"
        Me.proIstatProvincia.ndLblWidth = 90
        Me.proIstatProvincia.Size = New System.Drawing.Size(202, 20)
        Me.proIstatProvincia.TabIndex = 6
        '
        'proIstatComune
        '
        Me.proIstatComune.BackColor = System.Drawing.Color.Transparent
        Me.proIstatComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proIstatComune.Location = New System.Drawing.Point(6, 75)
        Me.proIstatComune.Name = "proIstatComune"
        Me.proIstatComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proIstatComune.ndLblText = "Istat comune"
        Me.proIstatComune.ndLblWidth = 90
        Me.proIstatComune.Size = New System.Drawing.Size(215, 20)
        Me.proIstatComune.TabIndex = 5
        '
        'proNCivico
        '
        Me.proNCivico.BackColor = System.Drawing.Color.Transparent
        Me.proNCivico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proNCivico.Location = New System.Drawing.Point(380, 49)
        Me.proNCivico.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.proNCivico.Name = "proNCivico"
        Me.proNCivico.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proNCivico.ndLblText = "Num."
        Me.proNCivico.ndLblWidth = 40
        Me.proNCivico.Size = New System.Drawing.Size(106, 20)
        Me.proNCivico.TabIndex = 4
        '
        'proProvincia
        '
        Me.proProvincia.BackColor = System.Drawing.Color.Transparent
        Me.proProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proProvincia.Location = New System.Drawing.Point(380, 23)
        Me.proProvincia.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.proProvincia.Name = "proProvincia"
        Me.proProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proProvincia.ndLblText = "Prov."
        Me.proProvincia.ndLblWidth = 40
        Me.proProvincia.Size = New System.Drawing.Size(106, 20)
        Me.proProvincia.TabIndex = 2
        '
        'proComune
        '
        Me.proComune.BackColor = System.Drawing.Color.Transparent
        Me.proComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proComune.Location = New System.Drawing.Point(148, 23)
        Me.proComune.Name = "proComune"
        Me.proComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proComune.ndLblText = "Comune"
        Me.proComune.ndLblWidth = 60
        Me.proComune.Size = New System.Drawing.Size(217, 20)
        Me.proComune.TabIndex = 1
        '
        'proCAP
        '
        Me.proCAP.BackColor = System.Drawing.Color.Transparent
        Me.proCAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proCAP.Location = New System.Drawing.Point(6, 23)
        Me.proCAP.Name = "proCAP"
        Me.proCAP.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proCAP.ndLblText = "CAP"
        Me.proCAP.ndLblWidth = 60
        Me.proCAP.ndSfoglia = True
        Me.proCAP.Size = New System.Drawing.Size(136, 20)
        Me.proCAP.TabIndex = 0
        '
        'proIndirizzo
        '
        Me.proIndirizzo.BackColor = System.Drawing.Color.Transparent
        Me.proIndirizzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proIndirizzo.Location = New System.Drawing.Point(6, 49)
        Me.proIndirizzo.Name = "proIndirizzo"
        Me.proIndirizzo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proIndirizzo.ndLblText = "Indirizzo"
        Me.proIndirizzo.ndLblWidth = 60
        Me.proIndirizzo.Size = New System.Drawing.Size(359, 20)
        Me.proIndirizzo.TabIndex = 3
        '
        'proRagioneSociale
        '
        Me.proRagioneSociale.BackColor = System.Drawing.Color.Transparent
        Me.proRagioneSociale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.proRagioneSociale.Location = New System.Drawing.Point(6, 6)
        Me.proRagioneSociale.Name = "proRagioneSociale"
        Me.proRagioneSociale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.proRagioneSociale.ndLblText = "Ragione sociale"
        Me.proRagioneSociale.Size = New System.Drawing.Size(486, 20)
        Me.proRagioneSociale.TabIndex = 0
        Me.proRagioneSociale.TabStop = False
        '
        'destinatario
        '
        Me.destinatario.BackColor = System.Drawing.Color.White
        Me.destinatario.Controls.Add(Me.desAutAlboData)
        Me.destinatario.Controls.Add(Me.desAutAlbo)
        Me.destinatario.Controls.Add(Me.desCodiceFiscale)
        Me.destinatario.Controls.Add(Me.grpDestinazione)
        Me.destinatario.Controls.Add(Me.desRagioneSociale)
        Me.destinatario.Location = New System.Drawing.Point(4, 22)
        Me.destinatario.Name = "destinatario"
        Me.destinatario.Padding = New System.Windows.Forms.Padding(3)
        Me.destinatario.Size = New System.Drawing.Size(513, 247)
        Me.destinatario.TabIndex = 0
        Me.destinatario.Text = "Dati Destinatario"
        Me.destinatario.UseVisualStyleBackColor = True
        '
        'desAutAlboData
        '
        Me.desAutAlboData.BackColor = System.Drawing.Color.Transparent
        Me.desAutAlboData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desAutAlboData.Location = New System.Drawing.Point(323, 62)
        Me.desAutAlboData.Name = "desAutAlboData"
        Me.desAutAlboData.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desAutAlboData.ndLblText = "del"
        Me.desAutAlboData.ndLblWidth = 30
        Me.desAutAlboData.Size = New System.Drawing.Size(169, 20)
        Me.desAutAlboData.TabIndex = 3
        '
        'desAutAlbo
        '
        Me.desAutAlbo.BackColor = System.Drawing.Color.Transparent
        Me.desAutAlbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desAutAlbo.Location = New System.Drawing.Point(6, 62)
        Me.desAutAlbo.Name = "desAutAlbo"
        Me.desAutAlbo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desAutAlbo.ndLblText = "N. Autorizzazione / Albo"
        Me.desAutAlbo.Size = New System.Drawing.Size(311, 20)
        Me.desAutAlbo.TabIndex = 2
        '
        'desCodiceFiscale
        '
        Me.desCodiceFiscale.BackColor = System.Drawing.Color.Transparent
        Me.desCodiceFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desCodiceFiscale.Location = New System.Drawing.Point(6, 34)
        Me.desCodiceFiscale.Name = "desCodiceFiscale"
        Me.desCodiceFiscale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desCodiceFiscale.ndLblText = "Codice fiscale"
        Me.desCodiceFiscale.Size = New System.Drawing.Size(485, 20)
        Me.desCodiceFiscale.TabIndex = 1
        '
        'grpDestinazione
        '
        Me.grpDestinazione.Controls.Add(Me.desIstatProvincia)
        Me.grpDestinazione.Controls.Add(Me.desIstatComune)
        Me.grpDestinazione.Controls.Add(Me.desNCivico)
        Me.grpDestinazione.Controls.Add(Me.desProvincia)
        Me.grpDestinazione.Controls.Add(Me.desComune)
        Me.grpDestinazione.Controls.Add(Me.desCAP)
        Me.grpDestinazione.Controls.Add(Me.desIndirizzo)
        Me.grpDestinazione.Location = New System.Drawing.Point(6, 90)
        Me.grpDestinazione.Name = "grpDestinazione"
        Me.grpDestinazione.Size = New System.Drawing.Size(494, 103)
        Me.grpDestinazione.TabIndex = 4
        Me.grpDestinazione.TabStop = False
        Me.grpDestinazione.Text = "Luogo di destinazione"
        '
        'desIstatProvincia
        '
        Me.desIstatProvincia.BackColor = System.Drawing.Color.Transparent
        Me.desIstatProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desIstatProvincia.Location = New System.Drawing.Point(284, 75)
        Me.desIstatProvincia.Name = "desIstatProvincia"
        Me.desIstatProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desIstatProvincia.ndLblText = "Istat provincia"
        Me.desIstatProvincia.ndLblWidth = 90
        Me.desIstatProvincia.Size = New System.Drawing.Size(202, 20)
        Me.desIstatProvincia.TabIndex = 6
        '
        'desIstatComune
        '
        Me.desIstatComune.BackColor = System.Drawing.Color.Transparent
        Me.desIstatComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desIstatComune.Location = New System.Drawing.Point(6, 75)
        Me.desIstatComune.Name = "desIstatComune"
        Me.desIstatComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desIstatComune.ndLblText = "Istat comune"
        Me.desIstatComune.ndLblWidth = 90
        Me.desIstatComune.Size = New System.Drawing.Size(215, 20)
        Me.desIstatComune.TabIndex = 5
        '
        'desNCivico
        '
        Me.desNCivico.BackColor = System.Drawing.Color.Transparent
        Me.desNCivico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desNCivico.Location = New System.Drawing.Point(380, 49)
        Me.desNCivico.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.desNCivico.Name = "desNCivico"
        Me.desNCivico.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desNCivico.ndLblText = "Num."
        Me.desNCivico.ndLblWidth = 40
        Me.desNCivico.Size = New System.Drawing.Size(106, 20)
        Me.desNCivico.TabIndex = 4
        '
        'desProvincia
        '
        Me.desProvincia.BackColor = System.Drawing.Color.Transparent
        Me.desProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desProvincia.Location = New System.Drawing.Point(380, 23)
        Me.desProvincia.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.desProvincia.Name = "desProvincia"
        Me.desProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desProvincia.ndLblText = "Prov."
        Me.desProvincia.ndLblWidth = 40
        Me.desProvincia.Size = New System.Drawing.Size(106, 20)
        Me.desProvincia.TabIndex = 2
        '
        'desComune
        '
        Me.desComune.BackColor = System.Drawing.Color.Transparent
        Me.desComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desComune.Location = New System.Drawing.Point(148, 23)
        Me.desComune.Name = "desComune"
        Me.desComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desComune.ndLblText = "Comune"
        Me.desComune.ndLblWidth = 60
        Me.desComune.Size = New System.Drawing.Size(217, 20)
        Me.desComune.TabIndex = 1
        '
        'desCAP
        '
        Me.desCAP.BackColor = System.Drawing.Color.Transparent
        Me.desCAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desCAP.Location = New System.Drawing.Point(6, 23)
        Me.desCAP.Name = "desCAP"
        Me.desCAP.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desCAP.ndLblText = "CAP"
        Me.desCAP.ndLblWidth = 60
        Me.desCAP.ndSfoglia = True
        Me.desCAP.Size = New System.Drawing.Size(136, 20)
        Me.desCAP.TabIndex = 0
        '
        'desIndirizzo
        '
        Me.desIndirizzo.BackColor = System.Drawing.Color.Transparent
        Me.desIndirizzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desIndirizzo.Location = New System.Drawing.Point(6, 49)
        Me.desIndirizzo.Name = "desIndirizzo"
        Me.desIndirizzo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desIndirizzo.ndLblText = "Indirizzo"
        Me.desIndirizzo.ndLblWidth = 60
        Me.desIndirizzo.Size = New System.Drawing.Size(359, 20)
        Me.desIndirizzo.TabIndex = 3
        '
        'desRagioneSociale
        '
        Me.desRagioneSociale.BackColor = System.Drawing.Color.Transparent
        Me.desRagioneSociale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desRagioneSociale.Location = New System.Drawing.Point(6, 6)
        Me.desRagioneSociale.Name = "desRagioneSociale"
        Me.desRagioneSociale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.desRagioneSociale.ndLblText = "Ragione sociale"
        Me.desRagioneSociale.Size = New System.Drawing.Size(486, 20)
        Me.desRagioneSociale.TabIndex = 0
        Me.desRagioneSociale.TabStop = False
        '
        'trasportatore
        '
        Me.trasportatore.BackColor = System.Drawing.Color.White
        Me.trasportatore.Controls.Add(Me.traStabilimento)
        Me.trasportatore.Controls.Add(Me.traContoProprio)
        Me.trasportatore.Controls.Add(Me.traAutAlboData)
        Me.trasportatore.Controls.Add(Me.traAutAlbo)
        Me.trasportatore.Controls.Add(Me.traCodiceFiscale)
        Me.trasportatore.Controls.Add(Me.GroupBox1)
        Me.trasportatore.Controls.Add(Me.traRagioneSociale)
        Me.trasportatore.Location = New System.Drawing.Point(4, 22)
        Me.trasportatore.Name = "trasportatore"
        Me.trasportatore.Padding = New System.Windows.Forms.Padding(3)
        Me.trasportatore.Size = New System.Drawing.Size(513, 247)
        Me.trasportatore.TabIndex = 1
        Me.trasportatore.Text = "Dati Trasportatore"
        Me.trasportatore.UseVisualStyleBackColor = True
        '
        'traStabilimento
        '
        Me.traStabilimento.BackColor = System.Drawing.Color.Transparent
        Me.traStabilimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traStabilimento.Location = New System.Drawing.Point(34, 219)
        Me.traStabilimento.Name = "traStabilimento"
        Me.traStabilimento.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traStabilimento.ndLblText = "di"
        Me.traStabilimento.ndLblWidth = 20
        Me.traStabilimento.Size = New System.Drawing.Size(385, 20)
        Me.traStabilimento.TabIndex = 6
        '
        'traContoProprio
        '
        Me.traContoProprio.BackColor = System.Drawing.Color.Transparent
        Me.traContoProprio.Location = New System.Drawing.Point(12, 200)
        Me.traContoProprio.Name = "traContoProprio"
        Me.traContoProprio.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traContoProprio.ndLblText = "Trasporto di rifiuti non pericolosi prodotti nel proprio stabilimento"
        Me.traContoProprio.ndLblWidth = 370
        Me.traContoProprio.Size = New System.Drawing.Size(407, 20)
        Me.traContoProprio.TabIndex = 5
        Me.traContoProprio.value = System.Windows.Forms.CheckState.Unchecked
        '
        'traAutAlboData
        '
        Me.traAutAlboData.BackColor = System.Drawing.Color.Transparent
        Me.traAutAlboData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traAutAlboData.Location = New System.Drawing.Point(323, 62)
        Me.traAutAlboData.Name = "traAutAlboData"
        Me.traAutAlboData.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traAutAlboData.ndLblText = "del"
        Me.traAutAlboData.ndLblWidth = 30
        Me.traAutAlboData.Size = New System.Drawing.Size(169, 20)
        Me.traAutAlboData.TabIndex = 3
        '
        'traAutAlbo
        '
        Me.traAutAlbo.BackColor = System.Drawing.Color.Transparent
        Me.traAutAlbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traAutAlbo.Location = New System.Drawing.Point(6, 62)
        Me.traAutAlbo.Name = "traAutAlbo"
        Me.traAutAlbo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traAutAlbo.ndLblText = "N. Autorizzazione / Albo"
        Me.traAutAlbo.Size = New System.Drawing.Size(311, 20)
        Me.traAutAlbo.TabIndex = 2
        '
        'traCodiceFiscale
        '
        Me.traCodiceFiscale.BackColor = System.Drawing.Color.Transparent
        Me.traCodiceFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traCodiceFiscale.Location = New System.Drawing.Point(6, 34)
        Me.traCodiceFiscale.Name = "traCodiceFiscale"
        Me.traCodiceFiscale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traCodiceFiscale.ndLblText = "Codice fiscale"
        Me.traCodiceFiscale.Size = New System.Drawing.Size(486, 20)
        Me.traCodiceFiscale.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.traIstatProvincia)
        Me.GroupBox1.Controls.Add(Me.traIstatComune)
        Me.GroupBox1.Controls.Add(Me.traNCivico)
        Me.GroupBox1.Controls.Add(Me.traProvincia)
        Me.GroupBox1.Controls.Add(Me.traComune)
        Me.GroupBox1.Controls.Add(Me.traCAP)
        Me.GroupBox1.Controls.Add(Me.traIndirizzo)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 90)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(494, 103)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sede legale"
        '
        'traIstatProvincia
        '
        Me.traIstatProvincia.BackColor = System.Drawing.Color.Transparent
        Me.traIstatProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traIstatProvincia.Location = New System.Drawing.Point(284, 75)
        Me.traIstatProvincia.Name = "traIstatProvincia"
        Me.traIstatProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traIstatProvincia.ndLblText = "Istat provincia"
        Me.traIstatProvincia.ndLblWidth = 90
        Me.traIstatProvincia.Size = New System.Drawing.Size(202, 20)
        Me.traIstatProvincia.TabIndex = 6
        '
        'traIstatComune
        '
        Me.traIstatComune.BackColor = System.Drawing.Color.Transparent
        Me.traIstatComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traIstatComune.Location = New System.Drawing.Point(6, 75)
        Me.traIstatComune.Name = "traIstatComune"
        Me.traIstatComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traIstatComune.ndLblText = "Istat comune"
        Me.traIstatComune.ndLblWidth = 90
        Me.traIstatComune.Size = New System.Drawing.Size(215, 20)
        Me.traIstatComune.TabIndex = 5
        '
        'traNCivico
        '
        Me.traNCivico.BackColor = System.Drawing.Color.Transparent
        Me.traNCivico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traNCivico.Location = New System.Drawing.Point(380, 49)
        Me.traNCivico.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.traNCivico.Name = "traNCivico"
        Me.traNCivico.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traNCivico.ndLblText = "Num."
        Me.traNCivico.ndLblWidth = 40
        Me.traNCivico.Size = New System.Drawing.Size(106, 20)
        Me.traNCivico.TabIndex = 4
        '
        'traProvincia
        '
        Me.traProvincia.BackColor = System.Drawing.Color.Transparent
        Me.traProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traProvincia.Location = New System.Drawing.Point(380, 23)
        Me.traProvincia.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.traProvincia.Name = "traProvincia"
        Me.traProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traProvincia.ndLblText = "Prov."
        Me.traProvincia.ndLblWidth = 40
        Me.traProvincia.Size = New System.Drawing.Size(106, 20)
        Me.traProvincia.TabIndex = 2
        '
        'traComune
        '
        Me.traComune.BackColor = System.Drawing.Color.Transparent
        Me.traComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traComune.Location = New System.Drawing.Point(148, 23)
        Me.traComune.Name = "traComune"
        Me.traComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traComune.ndLblText = "Comune"
        Me.traComune.ndLblWidth = 60
        Me.traComune.Size = New System.Drawing.Size(217, 20)
        Me.traComune.TabIndex = 1
        '
        'traCAP
        '
        Me.traCAP.BackColor = System.Drawing.Color.Transparent
        Me.traCAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traCAP.Location = New System.Drawing.Point(6, 23)
        Me.traCAP.Name = "traCAP"
        Me.traCAP.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traCAP.ndLblText = "CAP"
        Me.traCAP.ndLblWidth = 60
        Me.traCAP.ndSfoglia = True
        Me.traCAP.Size = New System.Drawing.Size(136, 20)
        Me.traCAP.TabIndex = 0
        '
        'traIndirizzo
        '
        Me.traIndirizzo.BackColor = System.Drawing.Color.Transparent
        Me.traIndirizzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traIndirizzo.Location = New System.Drawing.Point(6, 49)
        Me.traIndirizzo.Name = "traIndirizzo"
        Me.traIndirizzo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traIndirizzo.ndLblText = "Indirizzo"
        Me.traIndirizzo.ndLblWidth = 60
        Me.traIndirizzo.Size = New System.Drawing.Size(359, 20)
        Me.traIndirizzo.TabIndex = 3
        '
        'traRagioneSociale
        '
        Me.traRagioneSociale.BackColor = System.Drawing.Color.Transparent
        Me.traRagioneSociale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traRagioneSociale.Location = New System.Drawing.Point(6, 6)
        Me.traRagioneSociale.Name = "traRagioneSociale"
        Me.traRagioneSociale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traRagioneSociale.ndLblText = "Ragione sociale"
        Me.traRagioneSociale.Size = New System.Drawing.Size(486, 20)
        Me.traRagioneSociale.TabIndex = 0
        Me.traRagioneSociale.TabStop = False
        '
        'intermediario
        '
        Me.intermediario.BackColor = System.Drawing.Color.White
        Me.intermediario.Controls.Add(Me.GroupBox4)
        Me.intermediario.Controls.Add(Me.intAutAlboData)
        Me.intermediario.Controls.Add(Me.intAutAlbo)
        Me.intermediario.Controls.Add(Me.intCodiceFiscale)
        Me.intermediario.Controls.Add(Me.intRagioneSociale)
        Me.intermediario.Location = New System.Drawing.Point(4, 22)
        Me.intermediario.Name = "intermediario"
        Me.intermediario.Padding = New System.Windows.Forms.Padding(3)
        Me.intermediario.Size = New System.Drawing.Size(513, 247)
        Me.intermediario.TabIndex = 2
        Me.intermediario.Text = "Dati Intermediario"
        Me.intermediario.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.intIstatProvincia)
        Me.GroupBox4.Controls.Add(Me.intIstatComune)
        Me.GroupBox4.Controls.Add(Me.intNCivico)
        Me.GroupBox4.Controls.Add(Me.intProvincia)
        Me.GroupBox4.Controls.Add(Me.intComune)
        Me.GroupBox4.Controls.Add(Me.intCAP)
        Me.GroupBox4.Controls.Add(Me.intIndirizzo)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 90)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(494, 103)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sede legale"
        '
        'intIstatProvincia
        '
        Me.intIstatProvincia.BackColor = System.Drawing.Color.Transparent
        Me.intIstatProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intIstatProvincia.Location = New System.Drawing.Point(284, 75)
        Me.intIstatProvincia.Name = "intIstatProvincia"
        Me.intIstatProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intIstatProvincia.ndLblText = "Istat provincia"
        Me.intIstatProvincia.ndLblWidth = 90
        Me.intIstatProvincia.Size = New System.Drawing.Size(202, 20)
        Me.intIstatProvincia.TabIndex = 6
        '
        'intIstatComune
        '
        Me.intIstatComune.BackColor = System.Drawing.Color.Transparent
        Me.intIstatComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intIstatComune.Location = New System.Drawing.Point(6, 75)
        Me.intIstatComune.Name = "intIstatComune"
        Me.intIstatComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intIstatComune.ndLblText = "Istat comune"
        Me.intIstatComune.ndLblWidth = 90
        Me.intIstatComune.Size = New System.Drawing.Size(215, 20)
        Me.intIstatComune.TabIndex = 5
        '
        'intNCivico
        '
        Me.intNCivico.BackColor = System.Drawing.Color.Transparent
        Me.intNCivico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intNCivico.Location = New System.Drawing.Point(380, 49)
        Me.intNCivico.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.intNCivico.Name = "intNCivico"
        Me.intNCivico.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intNCivico.ndLblText = "Num."
        Me.intNCivico.ndLblWidth = 40
        Me.intNCivico.Size = New System.Drawing.Size(106, 20)
        Me.intNCivico.TabIndex = 4
        '
        'intProvincia
        '
        Me.intProvincia.BackColor = System.Drawing.Color.Transparent
        Me.intProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intProvincia.Location = New System.Drawing.Point(380, 23)
        Me.intProvincia.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.intProvincia.Name = "intProvincia"
        Me.intProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intProvincia.ndLblText = "Prov."
        Me.intProvincia.ndLblWidth = 40
        Me.intProvincia.Size = New System.Drawing.Size(106, 20)
        Me.intProvincia.TabIndex = 2
        '
        'intComune
        '
        Me.intComune.BackColor = System.Drawing.Color.Transparent
        Me.intComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intComune.Location = New System.Drawing.Point(148, 23)
        Me.intComune.Name = "intComune"
        Me.intComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intComune.ndLblText = "Comune"
        Me.intComune.ndLblWidth = 60
        Me.intComune.Size = New System.Drawing.Size(217, 20)
        Me.intComune.TabIndex = 1
        '
        'intCAP
        '
        Me.intCAP.BackColor = System.Drawing.Color.Transparent
        Me.intCAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intCAP.Location = New System.Drawing.Point(6, 23)
        Me.intCAP.Name = "intCAP"
        Me.intCAP.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intCAP.ndLblText = "CAP"
        Me.intCAP.ndLblWidth = 60
        Me.intCAP.ndSfoglia = True
        Me.intCAP.Size = New System.Drawing.Size(136, 20)
        Me.intCAP.TabIndex = 0
        '
        'intIndirizzo
        '
        Me.intIndirizzo.BackColor = System.Drawing.Color.Transparent
        Me.intIndirizzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intIndirizzo.Location = New System.Drawing.Point(6, 49)
        Me.intIndirizzo.Name = "intIndirizzo"
        Me.intIndirizzo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intIndirizzo.ndLblText = "Indirizzo"
        Me.intIndirizzo.ndLblWidth = 60
        Me.intIndirizzo.Size = New System.Drawing.Size(359, 20)
        Me.intIndirizzo.TabIndex = 3
        '
        'intAutAlboData
        '
        Me.intAutAlboData.BackColor = System.Drawing.Color.Transparent
        Me.intAutAlboData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intAutAlboData.Location = New System.Drawing.Point(323, 62)
        Me.intAutAlboData.Name = "intAutAlboData"
        Me.intAutAlboData.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intAutAlboData.ndLblText = "del"
        Me.intAutAlboData.ndLblWidth = 30
        Me.intAutAlboData.Size = New System.Drawing.Size(169, 20)
        Me.intAutAlboData.TabIndex = 3
        '
        'intAutAlbo
        '
        Me.intAutAlbo.BackColor = System.Drawing.Color.Transparent
        Me.intAutAlbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intAutAlbo.Location = New System.Drawing.Point(6, 62)
        Me.intAutAlbo.Name = "intAutAlbo"
        Me.intAutAlbo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intAutAlbo.ndLblText = "N. Autorizzazione / Albo"
        Me.intAutAlbo.Size = New System.Drawing.Size(311, 20)
        Me.intAutAlbo.TabIndex = 2
        '
        'intCodiceFiscale
        '
        Me.intCodiceFiscale.BackColor = System.Drawing.Color.Transparent
        Me.intCodiceFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intCodiceFiscale.Location = New System.Drawing.Point(6, 34)
        Me.intCodiceFiscale.Name = "intCodiceFiscale"
        Me.intCodiceFiscale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intCodiceFiscale.ndLblText = "Codice fiscale"
        Me.intCodiceFiscale.Size = New System.Drawing.Size(486, 20)
        Me.intCodiceFiscale.TabIndex = 1
        '
        'intRagioneSociale
        '
        Me.intRagioneSociale.BackColor = System.Drawing.Color.Transparent
        Me.intRagioneSociale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.intRagioneSociale.Location = New System.Drawing.Point(6, 6)
        Me.intRagioneSociale.Name = "intRagioneSociale"
        Me.intRagioneSociale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.intRagioneSociale.ndLblText = "Ragione sociale"
        Me.intRagioneSociale.Size = New System.Drawing.Size(486, 20)
        Me.intRagioneSociale.TabIndex = 0
        Me.intRagioneSociale.TabStop = False
        '
        'id_Aziende__Tra
        '
        Me.id_Aziende__Tra.BackColor = System.Drawing.Color.Transparent
        Me.id_Aziende__Tra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id_Aziende__Tra.Location = New System.Drawing.Point(12, 168)
        Me.id_Aziende__Tra.Name = "id_Aziende__Tra"
        Me.id_Aziende__Tra.ndDigitazioneConsentita = False
        Me.id_Aziende__Tra.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.id_Aziende__Tra.ndLblText = "Trasportatore"
        Me.id_Aziende__Tra.ndLblWidth = 120
        Me.id_Aziende__Tra.ndSfoglia = True
        Me.id_Aziende__Tra.Size = New System.Drawing.Size(423, 20)
        Me.id_Aziende__Tra.TabIndex = 6
        '
        'id_Aziende__Int
        '
        Me.id_Aziende__Int.BackColor = System.Drawing.Color.Transparent
        Me.id_Aziende__Int.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id_Aziende__Int.Location = New System.Drawing.Point(12, 194)
        Me.id_Aziende__Int.Name = "id_Aziende__Int"
        Me.id_Aziende__Int.ndDigitazioneConsentita = False
        Me.id_Aziende__Int.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.id_Aziende__Int.ndLblText = "Intermediario"
        Me.id_Aziende__Int.ndLblWidth = 120
        Me.id_Aziende__Int.ndSfoglia = True
        Me.id_Aziende__Int.Size = New System.Drawing.Size(423, 20)
        Me.id_Aziende__Int.TabIndex = 7
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.NdTextBox1)
        Me.TabPage4.Controls.Add(Me.NdTextBox2)
        Me.TabPage4.Controls.Add(Me.NdTextBox3)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.NdTextBox11)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(557, 216)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Dati Destinatario"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'NdTextBox1
        '
        Me.NdTextBox1.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox1.Location = New System.Drawing.Point(382, 62)
        Me.NdTextBox1.Name = "NdTextBox1"
        Me.NdTextBox1.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox1.ndLblText = "del"
        Me.NdTextBox1.ndLblWidth = 30
        Me.NdTextBox1.Size = New System.Drawing.Size(169, 20)
        Me.NdTextBox1.TabIndex = 3
        '
        'NdTextBox2
        '
        Me.NdTextBox2.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox2.Location = New System.Drawing.Point(6, 62)
        Me.NdTextBox2.Name = "NdTextBox2"
        Me.NdTextBox2.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox2.ndLblText = "N. Autorizzazione / Albo"
        Me.NdTextBox2.Size = New System.Drawing.Size(370, 20)
        Me.NdTextBox2.TabIndex = 2
        '
        'NdTextBox3
        '
        Me.NdTextBox3.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox3.Location = New System.Drawing.Point(6, 34)
        Me.NdTextBox3.Name = "NdTextBox3"
        Me.NdTextBox3.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox3.ndLblText = "Codice fiscale"
        Me.NdTextBox3.Size = New System.Drawing.Size(370, 20)
        Me.NdTextBox3.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.NdTextBox4)
        Me.GroupBox2.Controls.Add(Me.NdTextBox5)
        Me.GroupBox2.Controls.Add(Me.NdTextBox6)
        Me.GroupBox2.Controls.Add(Me.NdTextBox7)
        Me.GroupBox2.Controls.Add(Me.NdTextBox8)
        Me.GroupBox2.Controls.Add(Me.NdTextBox9)
        Me.GroupBox2.Controls.Add(Me.NdTextBox10)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(545, 116)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Luogo di destinazione"
        '
        'NdTextBox4
        '
        Me.NdTextBox4.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox4.Location = New System.Drawing.Point(340, 83)
        Me.NdTextBox4.Name = "NdTextBox4"
        Me.NdTextBox4.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox4.ndLblText = "Istat provincia"
        Me.NdTextBox4.ndLblWidth = 90
        Me.NdTextBox4.Size = New System.Drawing.Size(202, 20)
        Me.NdTextBox4.TabIndex = 6
        '
        'NdTextBox5
        '
        Me.NdTextBox5.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox5.Location = New System.Drawing.Point(119, 83)
        Me.NdTextBox5.Name = "NdTextBox5"
        Me.NdTextBox5.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox5.ndLblText = "Istat comune"
        Me.NdTextBox5.ndLblWidth = 90
        Me.NdTextBox5.Size = New System.Drawing.Size(215, 20)
        Me.NdTextBox5.TabIndex = 5
        '
        'NdTextBox6
        '
        Me.NdTextBox6.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox6.Location = New System.Drawing.Point(436, 23)
        Me.NdTextBox6.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.NdTextBox6.Name = "NdTextBox6"
        Me.NdTextBox6.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox6.ndLblText = "Num."
        Me.NdTextBox6.ndLblWidth = 40
        Me.NdTextBox6.Size = New System.Drawing.Size(106, 20)
        Me.NdTextBox6.TabIndex = 1
        '
        'NdTextBox7
        '
        Me.NdTextBox7.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox7.Location = New System.Drawing.Point(436, 53)
        Me.NdTextBox7.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.NdTextBox7.Name = "NdTextBox7"
        Me.NdTextBox7.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox7.ndLblText = "Prov."
        Me.NdTextBox7.ndLblWidth = 40
        Me.NdTextBox7.Size = New System.Drawing.Size(106, 20)
        Me.NdTextBox7.TabIndex = 4
        '
        'NdTextBox8
        '
        Me.NdTextBox8.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox8.Location = New System.Drawing.Point(148, 53)
        Me.NdTextBox8.Name = "NdTextBox8"
        Me.NdTextBox8.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox8.ndLblText = "Comune"
        Me.NdTextBox8.ndLblWidth = 60
        Me.NdTextBox8.Size = New System.Drawing.Size(282, 20)
        Me.NdTextBox8.TabIndex = 3
        '
        'NdTextBox9
        '
        Me.NdTextBox9.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox9.Location = New System.Drawing.Point(6, 53)
        Me.NdTextBox9.Name = "NdTextBox9"
        Me.NdTextBox9.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox9.ndLblText = "CAP"
        Me.NdTextBox9.ndLblWidth = 60
        Me.NdTextBox9.ndSfoglia = True
        Me.NdTextBox9.Size = New System.Drawing.Size(136, 20)
        Me.NdTextBox9.TabIndex = 2
        '
        'NdTextBox10
        '
        Me.NdTextBox10.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox10.Location = New System.Drawing.Point(6, 23)
        Me.NdTextBox10.Name = "NdTextBox10"
        Me.NdTextBox10.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox10.ndLblText = "Indirizzo"
        Me.NdTextBox10.ndLblWidth = 60
        Me.NdTextBox10.Size = New System.Drawing.Size(424, 20)
        Me.NdTextBox10.TabIndex = 0
        '
        'NdTextBox11
        '
        Me.NdTextBox11.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox11.Location = New System.Drawing.Point(6, 6)
        Me.NdTextBox11.Name = "NdTextBox11"
        Me.NdTextBox11.ndDigitazioneConsentita = False
        Me.NdTextBox11.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox11.ndLblText = "Ragione sociale"
        Me.NdTextBox11.Size = New System.Drawing.Size(545, 20)
        Me.NdTextBox11.TabIndex = 0
        Me.NdTextBox11.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.NdTextBox12)
        Me.TabPage5.Controls.Add(Me.NdTextBox13)
        Me.TabPage5.Controls.Add(Me.NdTextBox14)
        Me.TabPage5.Controls.Add(Me.GroupBox3)
        Me.TabPage5.Controls.Add(Me.NdTextBox22)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(557, 216)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Dati Trasportatore"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'NdTextBox12
        '
        Me.NdTextBox12.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox12.Location = New System.Drawing.Point(382, 62)
        Me.NdTextBox12.Name = "NdTextBox12"
        Me.NdTextBox12.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox12.ndLblText = "del"
        Me.NdTextBox12.ndLblWidth = 30
        Me.NdTextBox12.Size = New System.Drawing.Size(169, 20)
        Me.NdTextBox12.TabIndex = 16
        '
        'NdTextBox13
        '
        Me.NdTextBox13.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox13.Location = New System.Drawing.Point(6, 62)
        Me.NdTextBox13.Name = "NdTextBox13"
        Me.NdTextBox13.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox13.ndLblText = "N. Autorizzazione / Albo"
        Me.NdTextBox13.Size = New System.Drawing.Size(370, 20)
        Me.NdTextBox13.TabIndex = 15
        '
        'NdTextBox14
        '
        Me.NdTextBox14.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox14.Location = New System.Drawing.Point(6, 34)
        Me.NdTextBox14.Name = "NdTextBox14"
        Me.NdTextBox14.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox14.ndLblText = "Codice fiscale"
        Me.NdTextBox14.Size = New System.Drawing.Size(370, 20)
        Me.NdTextBox14.TabIndex = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.NdTextBox15)
        Me.GroupBox3.Controls.Add(Me.NdTextBox16)
        Me.GroupBox3.Controls.Add(Me.NdTextBox17)
        Me.GroupBox3.Controls.Add(Me.NdTextBox18)
        Me.GroupBox3.Controls.Add(Me.NdTextBox19)
        Me.GroupBox3.Controls.Add(Me.NdTextBox20)
        Me.GroupBox3.Controls.Add(Me.NdTextBox21)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 90)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(545, 116)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Luogo di destinazione"
        '
        'NdTextBox15
        '
        Me.NdTextBox15.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox15.Location = New System.Drawing.Point(340, 83)
        Me.NdTextBox15.Name = "NdTextBox15"
        Me.NdTextBox15.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox15.ndLblText = "Istat provincia"
        Me.NdTextBox15.ndLblWidth = 90
        Me.NdTextBox15.Size = New System.Drawing.Size(202, 20)
        Me.NdTextBox15.TabIndex = 6
        '
        'NdTextBox16
        '
        Me.NdTextBox16.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox16.Location = New System.Drawing.Point(119, 83)
        Me.NdTextBox16.Name = "NdTextBox16"
        Me.NdTextBox16.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox16.ndLblText = "Istat comune"
        Me.NdTextBox16.ndLblWidth = 90
        Me.NdTextBox16.Size = New System.Drawing.Size(215, 20)
        Me.NdTextBox16.TabIndex = 5
        '
        'NdTextBox17
        '
        Me.NdTextBox17.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox17.Location = New System.Drawing.Point(436, 23)
        Me.NdTextBox17.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.NdTextBox17.Name = "NdTextBox17"
        Me.NdTextBox17.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox17.ndLblText = "Num."
        Me.NdTextBox17.ndLblWidth = 40
        Me.NdTextBox17.Size = New System.Drawing.Size(106, 20)
        Me.NdTextBox17.TabIndex = 1
        '
        'NdTextBox18
        '
        Me.NdTextBox18.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox18.Location = New System.Drawing.Point(436, 53)
        Me.NdTextBox18.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.NdTextBox18.Name = "NdTextBox18"
        Me.NdTextBox18.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox18.ndLblText = "Prov."
        Me.NdTextBox18.ndLblWidth = 40
        Me.NdTextBox18.Size = New System.Drawing.Size(106, 20)
        Me.NdTextBox18.TabIndex = 4
        '
        'NdTextBox19
        '
        Me.NdTextBox19.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox19.Location = New System.Drawing.Point(148, 53)
        Me.NdTextBox19.Name = "NdTextBox19"
        Me.NdTextBox19.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox19.ndLblText = "Comune"
        Me.NdTextBox19.ndLblWidth = 60
        Me.NdTextBox19.Size = New System.Drawing.Size(282, 20)
        Me.NdTextBox19.TabIndex = 3
        '
        'NdTextBox20
        '
        Me.NdTextBox20.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox20.Location = New System.Drawing.Point(6, 53)
        Me.NdTextBox20.Name = "NdTextBox20"
        Me.NdTextBox20.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox20.ndLblText = "CAP"
        Me.NdTextBox20.ndLblWidth = 60
        Me.NdTextBox20.ndSfoglia = True
        Me.NdTextBox20.Size = New System.Drawing.Size(136, 20)
        Me.NdTextBox20.TabIndex = 2
        '
        'NdTextBox21
        '
        Me.NdTextBox21.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox21.Location = New System.Drawing.Point(6, 23)
        Me.NdTextBox21.Name = "NdTextBox21"
        Me.NdTextBox21.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox21.ndLblText = "Indirizzo"
        Me.NdTextBox21.ndLblWidth = 60
        Me.NdTextBox21.Size = New System.Drawing.Size(424, 20)
        Me.NdTextBox21.TabIndex = 0
        '
        'NdTextBox22
        '
        Me.NdTextBox22.BackColor = System.Drawing.Color.Transparent
        Me.NdTextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NdTextBox22.Location = New System.Drawing.Point(6, 6)
        Me.NdTextBox22.Name = "NdTextBox22"
        Me.NdTextBox22.ndDigitazioneConsentita = False
        Me.NdTextBox22.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.NdTextBox22.ndLblText = "Ragione sociale"
        Me.NdTextBox22.Size = New System.Drawing.Size(545, 20)
        Me.NdTextBox22.TabIndex = 13
        Me.NdTextBox22.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(557, 216)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Dati Intermediario"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'nFormulario
        '
        Me.nFormulario.BackColor = System.Drawing.Color.Transparent
        Me.nFormulario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nFormulario.Location = New System.Drawing.Point(12, 64)
        Me.nFormulario.Name = "nFormulario"
        Me.nFormulario.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.nFormulario.ndLblText = "Num. formulario"
        Me.nFormulario.ndLblWidth = 120
        Me.nFormulario.Size = New System.Drawing.Size(423, 20)
        Me.nFormulario.TabIndex = 2
        '
        'dataFormulario
        '
        Me.dataFormulario.BackColor = System.Drawing.Color.Transparent
        Me.dataFormulario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataFormulario.Location = New System.Drawing.Point(12, 90)
        Me.dataFormulario.Name = "dataFormulario"
        Me.dataFormulario.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.dataFormulario.ndLblText = "Data formulario"
        Me.dataFormulario.ndLblWidth = 120
        Me.dataFormulario.Size = New System.Drawing.Size(423, 20)
        Me.dataFormulario.TabIndex = 3
        '
        'nRegistrazione
        '
        Me.nRegistrazione.BackColor = System.Drawing.Color.Transparent
        Me.nRegistrazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nRegistrazione.Location = New System.Drawing.Point(12, 12)
        Me.nRegistrazione.Name = "nRegistrazione"
        Me.nRegistrazione.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.nRegistrazione.ndLblText = "Num. registrazione"
        Me.nRegistrazione.ndLblWidth = 120
        Me.nRegistrazione.Size = New System.Drawing.Size(423, 20)
        Me.nRegistrazione.TabIndex = 0
        Me.nRegistrazione.TabStop = False
        '
        'dataRegistrazione
        '
        Me.dataRegistrazione.BackColor = System.Drawing.Color.Transparent
        Me.dataRegistrazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataRegistrazione.Location = New System.Drawing.Point(12, 38)
        Me.dataRegistrazione.Name = "dataRegistrazione"
        Me.dataRegistrazione.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.dataRegistrazione.ndLblText = "Data registrazione"
        Me.dataRegistrazione.ndLblWidth = 120
        Me.dataRegistrazione.Size = New System.Drawing.Size(423, 20)
        Me.dataRegistrazione.TabIndex = 1
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblGiacenza)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.percorso)
        Me.GroupBox5.Controls.Add(Me.quantitaKgVerificato)
        Me.GroupBox5.Controls.Add(Me.pesoDaVerificare)
        Me.GroupBox5.Controls.Add(Me.quantitaMc)
        Me.GroupBox5.Controls.Add(Me.quantitaLitri)
        Me.GroupBox5.Controls.Add(Me.quantitaKg)
        Me.GroupBox5.Controls.Add(Me.carChimicoFisiche)
        Me.GroupBox5.Controls.Add(Me.nColli)
        Me.GroupBox5.Controls.Add(Me.classePericolosita)
        Me.GroupBox5.Controls.Add(Me.statoFisico)
        Me.GroupBox5.Controls.Add(Me.descrizioneCER)
        Me.GroupBox5.Controls.Add(Me.CER)
        Me.GroupBox5.Location = New System.Drawing.Point(441, 287)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(521, 263)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Dati rifiuto"
        '
        'lblGiacenza
        '
        Me.lblGiacenza.AutoSize = True
        Me.lblGiacenza.Location = New System.Drawing.Point(338, 22)
        Me.lblGiacenza.Name = "lblGiacenza"
        Me.lblGiacenza.Size = New System.Drawing.Size(35, 13)
        Me.lblGiacenza.TabIndex = 13
        Me.lblGiacenza.Text = "10 Kg"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(249, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Giacenza attuale: "
        '
        'percorso
        '
        Me.percorso.BackColor = System.Drawing.Color.Transparent
        Me.percorso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.percorso.Location = New System.Drawing.Point(10, 232)
        Me.percorso.Name = "percorso"
        Me.percorso.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.percorso.ndLblText = "Percorso (se diverso dal più breve)"
        Me.percorso.ndLblWidth = 220
        Me.percorso.Size = New System.Drawing.Size(494, 20)
        Me.percorso.TabIndex = 11
        '
        'quantitaKgVerificato
        '
        Me.quantitaKgVerificato.BackColor = System.Drawing.Color.Transparent
        Me.quantitaKgVerificato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantitaKgVerificato.Location = New System.Drawing.Point(295, 178)
        Me.quantitaKgVerificato.Name = "quantitaKgVerificato"
        Me.quantitaKgVerificato.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.quantitaKgVerificato.ndLblText = "Peso verificato (Kg)"
        Me.quantitaKgVerificato.ndLblWidth = 120
        Me.quantitaKgVerificato.Size = New System.Drawing.Size(209, 20)
        Me.quantitaKgVerificato.TabIndex = 9
        '
        'pesoDaVerificare
        '
        Me.pesoDaVerificare.BackColor = System.Drawing.Color.Transparent
        Me.pesoDaVerificare.Location = New System.Drawing.Point(10, 178)
        Me.pesoDaVerificare.Name = "pesoDaVerificare"
        Me.pesoDaVerificare.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.pesoDaVerificare.ndLblText = "Peso da verificare"
        Me.pesoDaVerificare.ndLblWidth = 120
        Me.pesoDaVerificare.Size = New System.Drawing.Size(163, 20)
        Me.pesoDaVerificare.TabIndex = 8
        Me.pesoDaVerificare.value = System.Windows.Forms.CheckState.Unchecked
        '
        'quantitaMc
        '
        Me.quantitaMc.BackColor = System.Drawing.Color.Transparent
        Me.quantitaMc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantitaMc.Location = New System.Drawing.Point(10, 204)
        Me.quantitaMc.Name = "quantitaMc"
        Me.quantitaMc.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.quantitaMc.ndLblText = "Quantità Metri Cubi"
        Me.quantitaMc.ndLblWidth = 120
        Me.quantitaMc.Size = New System.Drawing.Size(221, 20)
        Me.quantitaMc.TabIndex = 10
        '
        'quantitaLitri
        '
        Me.quantitaLitri.BackColor = System.Drawing.Color.Transparent
        Me.quantitaLitri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantitaLitri.Location = New System.Drawing.Point(295, 152)
        Me.quantitaLitri.Name = "quantitaLitri"
        Me.quantitaLitri.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.quantitaLitri.ndLblText = "Quantità (Litri)"
        Me.quantitaLitri.ndLblWidth = 120
        Me.quantitaLitri.Size = New System.Drawing.Size(209, 20)
        Me.quantitaLitri.TabIndex = 7
        '
        'quantitaKg
        '
        Me.quantitaKg.BackColor = System.Drawing.Color.Transparent
        Me.quantitaKg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.quantitaKg.Location = New System.Drawing.Point(10, 152)
        Me.quantitaKg.Name = "quantitaKg"
        Me.quantitaKg.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.quantitaKg.ndLblText = "Quantità (Kg)"
        Me.quantitaKg.ndLblWidth = 120
        Me.quantitaKg.Size = New System.Drawing.Size(221, 20)
        Me.quantitaKg.TabIndex = 6
        '
        'carChimicoFisiche
        '
        Me.carChimicoFisiche.BackColor = System.Drawing.Color.Transparent
        Me.carChimicoFisiche.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.carChimicoFisiche.Location = New System.Drawing.Point(10, 126)
        Me.carChimicoFisiche.Name = "carChimicoFisiche"
        Me.carChimicoFisiche.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.carChimicoFisiche.ndLblText = "Caratteristiche chimico-fisiche"
        Me.carChimicoFisiche.ndLblWidth = 220
        Me.carChimicoFisiche.Size = New System.Drawing.Size(494, 20)
        Me.carChimicoFisiche.TabIndex = 5
        '
        'nColli
        '
        Me.nColli.BackColor = System.Drawing.Color.Transparent
        Me.nColli.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nColli.Location = New System.Drawing.Point(332, 71)
        Me.nColli.Name = "nColli"
        Me.nColli.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.nColli.ndLblText = "Num. colli"
        Me.nColli.ndLblWidth = 70
        Me.nColli.Size = New System.Drawing.Size(172, 20)
        Me.nColli.TabIndex = 3
        '
        'classePericolosita
        '
        Me.classePericolosita.BackColor = System.Drawing.Color.Transparent
        Me.classePericolosita.Location = New System.Drawing.Point(10, 99)
        Me.classePericolosita.Name = "classePericolosita"
        Me.classePericolosita.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.classePericolosita.ndLblText = "Classe pericolosità"
        Me.classePericolosita.ndLblWidth = 120
        Me.classePericolosita.Size = New System.Drawing.Size(494, 22)
        Me.classePericolosita.TabIndex = 4
        '
        'statoFisico
        '
        Me.statoFisico.BackColor = System.Drawing.Color.Transparent
        Me.statoFisico.Location = New System.Drawing.Point(10, 71)
        Me.statoFisico.Name = "statoFisico"
        Me.statoFisico.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.statoFisico.ndLblText = "Stato fisico"
        Me.statoFisico.ndLblWidth = 120
        Me.statoFisico.Size = New System.Drawing.Size(316, 22)
        Me.statoFisico.TabIndex = 2
        '
        'descrizioneCER
        '
        Me.descrizioneCER.BackColor = System.Drawing.Color.Transparent
        Me.descrizioneCER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descrizioneCER.Location = New System.Drawing.Point(10, 45)
        Me.descrizioneCER.Name = "descrizioneCER"
        Me.descrizioneCER.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.descrizioneCER.ndLblText = "Descrizione CER"
        Me.descrizioneCER.ndLblWidth = 120
        Me.descrizioneCER.Size = New System.Drawing.Size(494, 20)
        Me.descrizioneCER.TabIndex = 1
        '
        'CER
        '
        Me.CER.BackColor = System.Drawing.Color.Transparent
        Me.CER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CER.Location = New System.Drawing.Point(10, 19)
        Me.CER.Name = "CER"
        Me.CER.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.CER.ndLblText = "CER"
        Me.CER.ndLblWidth = 120
        Me.CER.ndSfoglia = True
        Me.CER.Size = New System.Drawing.Size(221, 20)
        Me.CER.TabIndex = 0
        '
        'traTarga
        '
        Me.traTarga.BackColor = System.Drawing.Color.Transparent
        Me.traTarga.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traTarga.Location = New System.Drawing.Point(6, 19)
        Me.traTarga.Name = "traTarga"
        Me.traTarga.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traTarga.ndLblText = "Targa"
        Me.traTarga.ndLblWidth = 170
        Me.traTarga.Size = New System.Drawing.Size(411, 20)
        Me.traTarga.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.codAttivitaDest)
        Me.GroupBox6.Controls.Add(Me.normativaADR)
        Me.GroupBox6.Controls.Add(Me.traDataInizioTrasporto)
        Me.GroupBox6.Controls.Add(Me.traCognomeNome)
        Me.GroupBox6.Controls.Add(Me.traTargaRimorchio)
        Me.GroupBox6.Controls.Add(Me.traTarga)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 364)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(423, 186)
        Me.GroupBox6.TabIndex = 11
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Dati Trasporto"
        '
        'codAttivitaDest
        '
        Me.codAttivitaDest.BackColor = System.Drawing.Color.Transparent
        Me.codAttivitaDest.Location = New System.Drawing.Point(6, 150)
        Me.codAttivitaDest.Name = "codAttivitaDest"
        Me.codAttivitaDest.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.codAttivitaDest.ndLblText = "Codice attività impianto destinazione"
        Me.codAttivitaDest.ndLblWidth = 230
        Me.codAttivitaDest.Size = New System.Drawing.Size(411, 22)
        Me.codAttivitaDest.TabIndex = 5
        '
        'normativaADR
        '
        Me.normativaADR.BackColor = System.Drawing.Color.Transparent
        Me.normativaADR.Location = New System.Drawing.Point(6, 126)
        Me.normativaADR.Name = "normativaADR"
        Me.normativaADR.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.normativaADR.ndLblText = "Trasporto sottoposto a normativa ADR"
        Me.normativaADR.ndLblWidth = 230
        Me.normativaADR.Size = New System.Drawing.Size(268, 20)
        Me.normativaADR.TabIndex = 4
        Me.normativaADR.value = System.Windows.Forms.CheckState.Unchecked
        '
        'traDataInizioTrasporto
        '
        Me.traDataInizioTrasporto.BackColor = System.Drawing.Color.Transparent
        Me.traDataInizioTrasporto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traDataInizioTrasporto.Location = New System.Drawing.Point(6, 100)
        Me.traDataInizioTrasporto.Name = "traDataInizioTrasporto"
        Me.traDataInizioTrasporto.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traDataInizioTrasporto.ndLblText = "Data e ora inizio trasporto"
        Me.traDataInizioTrasporto.ndLblWidth = 170
        Me.traDataInizioTrasporto.Size = New System.Drawing.Size(411, 20)
        Me.traDataInizioTrasporto.TabIndex = 3
        '
        'traCognomeNome
        '
        Me.traCognomeNome.BackColor = System.Drawing.Color.Transparent
        Me.traCognomeNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traCognomeNome.Location = New System.Drawing.Point(6, 74)
        Me.traCognomeNome.Name = "traCognomeNome"
        Me.traCognomeNome.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traCognomeNome.ndLblText = "Nome conducente"
        Me.traCognomeNome.ndLblWidth = 170
        Me.traCognomeNome.Size = New System.Drawing.Size(411, 20)
        Me.traCognomeNome.TabIndex = 2
        '
        'traTargaRimorchio
        '
        Me.traTargaRimorchio.BackColor = System.Drawing.Color.Transparent
        Me.traTargaRimorchio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.traTargaRimorchio.Location = New System.Drawing.Point(6, 46)
        Me.traTargaRimorchio.Name = "traTargaRimorchio"
        Me.traTargaRimorchio.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.traTargaRimorchio.ndLblText = "Targa rimorchio"
        Me.traTargaRimorchio.ndLblWidth = 170
        Me.traTargaRimorchio.Size = New System.Drawing.Size(411, 20)
        Me.traTargaRimorchio.TabIndex = 1
        '
        'annotazioni
        '
        Me.annotazioni.BackColor = System.Drawing.Color.Transparent
        Me.annotazioni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.annotazioni.Location = New System.Drawing.Point(12, 220)
        Me.annotazioni.Name = "annotazioni"
        Me.annotazioni.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.annotazioni.ndLblText = "Annotazioni"
        Me.annotazioni.ndLblWidth = 120
        Me.annotazioni.ndMultiLine = True
        Me.annotazioni.Size = New System.Drawing.Size(423, 112)
        Me.annotazioni.TabIndex = 8
        '
        'id_Aziende__Pro
        '
        Me.id_Aziende__Pro.BackColor = System.Drawing.Color.Transparent
        Me.id_Aziende__Pro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id_Aziende__Pro.Location = New System.Drawing.Point(12, 116)
        Me.id_Aziende__Pro.Name = "id_Aziende__Pro"
        Me.id_Aziende__Pro.ndDigitazioneConsentita = False
        Me.id_Aziende__Pro.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.id_Aziende__Pro.ndLblText = "Produttore"
        Me.id_Aziende__Pro.ndLblWidth = 120
        Me.id_Aziende__Pro.ndSfoglia = True
        Me.id_Aziende__Pro.Size = New System.Drawing.Size(423, 20)
        Me.id_Aziende__Pro.TabIndex = 4
        '
        'stringaCarico
        '
        Me.stringaCarico.BackColor = System.Drawing.Color.Transparent
        Me.stringaCarico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stringaCarico.Location = New System.Drawing.Point(12, 338)
        Me.stringaCarico.Name = "stringaCarico"
        Me.stringaCarico.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.stringaCarico.ndLblText = "Rifer.Oper. di carico"
        Me.stringaCarico.ndLblWidth = 120
        Me.stringaCarico.Size = New System.Drawing.Size(423, 20)
        Me.stringaCarico.TabIndex = 9
        '
        'frmMCaricoScarico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(974, 622)
        Me.Controls.Add(Me.stringaCarico)
        Me.Controls.Add(Me.id_Aziende__Pro)
        Me.Controls.Add(Me.tabIndirizzi)
        Me.Controls.Add(Me.annotazioni)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.dataRegistrazione)
        Me.Controls.Add(Me.nRegistrazione)
        Me.Controls.Add(Me.dataFormulario)
        Me.Controls.Add(Me.nFormulario)
        Me.Controls.Add(Me.id_Aziende__Int)
        Me.Controls.Add(Me.id_Aziende__Tra)
        Me.Controls.Add(Me.id_Aziende__Des)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMCaricoScarico"
        Me.Text = "Operazione di SCARICO"
        Me.Controls.SetChildIndex(Me.id_Aziende__Des, 0)
        Me.Controls.SetChildIndex(Me.id_Aziende__Tra, 0)
        Me.Controls.SetChildIndex(Me.id_Aziende__Int, 0)
        Me.Controls.SetChildIndex(Me.nFormulario, 0)
        Me.Controls.SetChildIndex(Me.dataFormulario, 0)
        Me.Controls.SetChildIndex(Me.nRegistrazione, 0)
        Me.Controls.SetChildIndex(Me.dataRegistrazione, 0)
        Me.Controls.SetChildIndex(Me.GroupBox5, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.annotazioni, 0)
        Me.Controls.SetChildIndex(Me.tabIndirizzi, 0)
        Me.Controls.SetChildIndex(Me.id_Aziende__Pro, 0)
        Me.Controls.SetChildIndex(Me.stringaCarico, 0)
        Me.tabIndirizzi.ResumeLayout(False)
        Me.produttore.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.destinatario.ResumeLayout(False)
        Me.grpDestinazione.ResumeLayout(False)
        Me.trasportatore.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.intermediario.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents id_Aziende__Des As nsControls.ndTextBox
    Friend WithEvents tabIndirizzi As System.Windows.Forms.TabControl
    Friend WithEvents destinatario As System.Windows.Forms.TabPage
    Friend WithEvents trasportatore As System.Windows.Forms.TabPage
    Friend WithEvents desRagioneSociale As nsControls.ndTextBox
    Friend WithEvents grpDestinazione As System.Windows.Forms.GroupBox
    Friend WithEvents desIndirizzo As nsControls.ndTextBox
    Friend WithEvents desNCivico As nsControls.ndTextBox
    Friend WithEvents desProvincia As nsControls.ndTextBox
    Friend WithEvents desComune As nsControls.ndTextBox
    Friend WithEvents desCAP As nsControls.ndTextBox
    Friend WithEvents desIstatProvincia As nsControls.ndTextBox
    Friend WithEvents desIstatComune As nsControls.ndTextBox
    Friend WithEvents desCodiceFiscale As nsControls.ndTextBox
    Friend WithEvents desAutAlbo As nsControls.ndTextBox
    Friend WithEvents desAutAlboData As nsControls.ndTextBox
    Friend WithEvents id_Aziende__Tra As nsControls.ndTextBox
    Friend WithEvents id_Aziende__Int As nsControls.ndTextBox
    Friend WithEvents traAutAlboData As nsControls.ndTextBox
    Friend WithEvents traAutAlbo As nsControls.ndTextBox
    Friend WithEvents traCodiceFiscale As nsControls.ndTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents traIstatProvincia As nsControls.ndTextBox
    Friend WithEvents traIstatComune As nsControls.ndTextBox
    Friend WithEvents traNCivico As nsControls.ndTextBox
    Friend WithEvents traProvincia As nsControls.ndTextBox
    Friend WithEvents traComune As nsControls.ndTextBox
    Friend WithEvents traCAP As nsControls.ndTextBox
    Friend WithEvents traIndirizzo As nsControls.ndTextBox
    Friend WithEvents traRagioneSociale As nsControls.ndTextBox
    Friend WithEvents intermediario As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents NdTextBox1 As nsControls.ndTextBox
    Friend WithEvents NdTextBox2 As nsControls.ndTextBox
    Friend WithEvents NdTextBox3 As nsControls.ndTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents NdTextBox4 As nsControls.ndTextBox
    Friend WithEvents NdTextBox5 As nsControls.ndTextBox
    Friend WithEvents NdTextBox6 As nsControls.ndTextBox
    Friend WithEvents NdTextBox7 As nsControls.ndTextBox
    Friend WithEvents NdTextBox8 As nsControls.ndTextBox
    Friend WithEvents NdTextBox9 As nsControls.ndTextBox
    Friend WithEvents NdTextBox10 As nsControls.ndTextBox
    Friend WithEvents NdTextBox11 As nsControls.ndTextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents NdTextBox12 As nsControls.ndTextBox
    Friend WithEvents NdTextBox13 As nsControls.ndTextBox
    Friend WithEvents NdTextBox14 As nsControls.ndTextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents NdTextBox15 As nsControls.ndTextBox
    Friend WithEvents NdTextBox16 As nsControls.ndTextBox
    Friend WithEvents NdTextBox17 As nsControls.ndTextBox
    Friend WithEvents NdTextBox18 As nsControls.ndTextBox
    Friend WithEvents NdTextBox19 As nsControls.ndTextBox
    Friend WithEvents NdTextBox20 As nsControls.ndTextBox
    Friend WithEvents NdTextBox21 As nsControls.ndTextBox
    Friend WithEvents NdTextBox22 As nsControls.ndTextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents intIstatProvincia As nsControls.ndTextBox
    Friend WithEvents intIstatComune As nsControls.ndTextBox
    Friend WithEvents intNCivico As nsControls.ndTextBox
    Friend WithEvents intProvincia As nsControls.ndTextBox
    Friend WithEvents intComune As nsControls.ndTextBox
    Friend WithEvents intCAP As nsControls.ndTextBox
    Friend WithEvents intIndirizzo As nsControls.ndTextBox
    Friend WithEvents intAutAlboData As nsControls.ndTextBox
    Friend WithEvents intAutAlbo As nsControls.ndTextBox
    Friend WithEvents intCodiceFiscale As nsControls.ndTextBox
    Friend WithEvents intRagioneSociale As nsControls.ndTextBox
    Friend WithEvents nFormulario As nsControls.ndTextBox
    Friend WithEvents dataFormulario As nsControls.ndTextBox
    Friend WithEvents nRegistrazione As nsControls.ndTextBox
    Friend WithEvents dataRegistrazione As nsControls.ndTextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents descrizioneCER As nsControls.ndTextBox
    Friend WithEvents CER As nsControls.ndTextBox
    Friend WithEvents statoFisico As nsControls.ndComboBox
    Friend WithEvents carChimicoFisiche As nsControls.ndTextBox
    Friend WithEvents nColli As nsControls.ndTextBox
    Friend WithEvents classePericolosita As nsControls.ndComboBox
    Friend WithEvents quantitaMc As nsControls.ndTextBox
    Friend WithEvents quantitaLitri As nsControls.ndTextBox
    Friend WithEvents quantitaKg As nsControls.ndTextBox
    Friend WithEvents percorso As nsControls.ndTextBox
    Friend WithEvents quantitaKgVerificato As nsControls.ndTextBox
    Friend WithEvents pesoDaVerificare As nsControls.ndCheckBox
    Friend WithEvents traTarga As nsControls.ndTextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents traDataInizioTrasporto As nsControls.ndTextBox
    Friend WithEvents traCognomeNome As nsControls.ndTextBox
    Friend WithEvents traTargaRimorchio As nsControls.ndTextBox
    Friend WithEvents normativaADR As nsControls.ndCheckBox
    Friend WithEvents annotazioni As nsControls.ndTextBox
    Friend WithEvents codAttivitaDest As nsControls.ndComboBox
    Friend WithEvents traStabilimento As nsControls.ndTextBox
    Friend WithEvents traContoProprio As nsControls.ndCheckBox
    Friend WithEvents lblGiacenza As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents id_Aziende__Pro As nsControls.ndTextBox
    Friend WithEvents produttore As System.Windows.Forms.TabPage
    Friend WithEvents proAutAlboData As nsControls.ndTextBox
    Friend WithEvents proAutAlbo As nsControls.ndTextBox
    Friend WithEvents proCodiceFiscale As nsControls.ndTextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents proIstatProvincia As nsControls.ndTextBox
    Friend WithEvents proIstatComune As nsControls.ndTextBox
    Friend WithEvents proNCivico As nsControls.ndTextBox
    Friend WithEvents proProvincia As nsControls.ndTextBox
    Friend WithEvents proComune As nsControls.ndTextBox
    Friend WithEvents proCAP As nsControls.ndTextBox
    Friend WithEvents proIndirizzo As nsControls.ndTextBox
    Friend WithEvents proRagioneSociale As nsControls.ndTextBox
    Friend WithEvents stringaCarico As nsControls.ndTextBox

    Private totSenzaQuestoRecord As Decimal
    Private drDefaultValue As DataRow
End Class
