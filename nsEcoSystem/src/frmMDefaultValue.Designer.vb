<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMDefaultValue
    Inherits nsEcoSystem.frmModelloMod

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
        Me.autAlboData = New nsControls.ndTextBox
        Me.autAlbo = New nsControls.ndTextBox
        Me.codiceFiscale = New nsControls.ndTextBox
        Me.grpDestinazione = New System.Windows.Forms.GroupBox
        Me.slTel = New nsControls.ndTextBox
        Me.slPrefTel = New nsControls.ndTextBox
        Me.slIstatProvincia = New nsControls.ndTextBox
        Me.slIstatComune = New nsControls.ndTextBox
        Me.slNCivico = New nsControls.ndTextBox
        Me.slProvincia = New nsControls.ndTextBox
        Me.slComune = New nsControls.ndTextBox
        Me.slCAP = New nsControls.ndTextBox
        Me.slIndirizzo = New nsControls.ndTextBox
        Me.ragioneSociale = New nsControls.ndTextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.NdTextBox1 = New nsControls.ndTextBox
        Me.NdTextBox2 = New nsControls.ndTextBox
        Me.NdTextBox3 = New nsControls.ndTextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.NdTextBox4 = New nsControls.ndTextBox
        Me.NdTextBox5 = New nsControls.ndTextBox
        Me.NdTextBox6 = New nsControls.ndTextBox
        Me.NdTextBox7 = New nsControls.ndTextBox
        Me.NdTextBox8 = New nsControls.ndTextBox
        Me.NdTextBox9 = New nsControls.ndTextBox
        Me.NdTextBox10 = New nsControls.ndTextBox
        Me.NdTextBox11 = New nsControls.ndTextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.NdTextBox12 = New nsControls.ndTextBox
        Me.NdTextBox13 = New nsControls.ndTextBox
        Me.NdTextBox14 = New nsControls.ndTextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.NdTextBox15 = New nsControls.ndTextBox
        Me.NdTextBox16 = New nsControls.ndTextBox
        Me.NdTextBox17 = New nsControls.ndTextBox
        Me.NdTextBox18 = New nsControls.ndTextBox
        Me.NdTextBox19 = New nsControls.ndTextBox
        Me.NdTextBox20 = New nsControls.ndTextBox
        Me.NdTextBox21 = New nsControls.ndTextBox
        Me.NdTextBox22 = New nsControls.ndTextBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.partitaIVA = New nsControls.ndTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ulMesiAttivita = New nsControls.ndTextBox
        Me.ulNAddetti = New nsControls.ndTextBox
        Me.ulIstatAttivita = New nsControls.ndTextBox
        Me.ulRea = New nsControls.ndTextBox
        Me.ulTel = New nsControls.ndTextBox
        Me.ulPrefTel = New nsControls.ndTextBox
        Me.ulIstatProvincia = New nsControls.ndTextBox
        Me.ulIstatComune = New nsControls.ndTextBox
        Me.ulNCivico = New nsControls.ndTextBox
        Me.ulProvincia = New nsControls.ndTextBox
        Me.ulComune = New nsControls.ndTextBox
        Me.ulCAP = New nsControls.ndTextBox
        Me.ulIndirizzo = New nsControls.ndTextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rapLegNome = New nsControls.ndTextBox
        Me.rapLegCognome = New nsControls.ndTextBox
        Me.grpDestinazione.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'autAlboData
        '
        Me.autAlboData.BackColor = System.Drawing.Color.Transparent
        Me.autAlboData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.autAlboData.Location = New System.Drawing.Point(330, 90)
        Me.autAlboData.Name = "autAlboData"
        Me.autAlboData.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.autAlboData.ndLblText = "del"
        Me.autAlboData.ndLblWidth = 30
        Me.autAlboData.Size = New System.Drawing.Size(169, 20)
        Me.autAlboData.TabIndex = 4
        '
        'autAlbo
        '
        Me.autAlbo.BackColor = System.Drawing.Color.Transparent
        Me.autAlbo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.autAlbo.Location = New System.Drawing.Point(13, 90)
        Me.autAlbo.Name = "autAlbo"
        Me.autAlbo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.autAlbo.ndLblText = "N. Autorizzazione / Albo"
        Me.autAlbo.Size = New System.Drawing.Size(311, 20)
        Me.autAlbo.TabIndex = 3
        '
        'codiceFiscale
        '
        Me.codiceFiscale.BackColor = System.Drawing.Color.Transparent
        Me.codiceFiscale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codiceFiscale.Location = New System.Drawing.Point(13, 38)
        Me.codiceFiscale.Name = "codiceFiscale"
        Me.codiceFiscale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.codiceFiscale.ndLblText = "Codice fiscale"
        Me.codiceFiscale.Size = New System.Drawing.Size(485, 20)
        Me.codiceFiscale.TabIndex = 1
        '
        'grpDestinazione
        '
        Me.grpDestinazione.Controls.Add(Me.slTel)
        Me.grpDestinazione.Controls.Add(Me.slPrefTel)
        Me.grpDestinazione.Controls.Add(Me.slIstatProvincia)
        Me.grpDestinazione.Controls.Add(Me.slIstatComune)
        Me.grpDestinazione.Controls.Add(Me.slNCivico)
        Me.grpDestinazione.Controls.Add(Me.slProvincia)
        Me.grpDestinazione.Controls.Add(Me.slComune)
        Me.grpDestinazione.Controls.Add(Me.slCAP)
        Me.grpDestinazione.Controls.Add(Me.slIndirizzo)
        Me.grpDestinazione.Location = New System.Drawing.Point(13, 116)
        Me.grpDestinazione.Name = "grpDestinazione"
        Me.grpDestinazione.Size = New System.Drawing.Size(494, 129)
        Me.grpDestinazione.TabIndex = 5
        Me.grpDestinazione.TabStop = False
        Me.grpDestinazione.Text = "Sede legale"
        '
        'slTel
        '
        Me.slTel.BackColor = System.Drawing.Color.Transparent
        Me.slTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slTel.Location = New System.Drawing.Point(284, 101)
        Me.slTel.Name = "slTel"
        Me.slTel.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.slTel.ndLblText = "N° telefonico"
        Me.slTel.ndLblWidth = 90
        Me.slTel.Size = New System.Drawing.Size(202, 20)
        Me.slTel.TabIndex = 8
        '
        'slPrefTel
        '
        Me.slPrefTel.BackColor = System.Drawing.Color.Transparent
        Me.slPrefTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slPrefTel.Location = New System.Drawing.Point(6, 101)
        Me.slPrefTel.Name = "slPrefTel"
        Me.slPrefTel.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.slPrefTel.ndLblText = "Prefisso"
        Me.slPrefTel.ndLblWidth = 90
        Me.slPrefTel.Size = New System.Drawing.Size(215, 20)
        Me.slPrefTel.TabIndex = 7
        '
        'slIstatProvincia
        '
        Me.slIstatProvincia.BackColor = System.Drawing.Color.Transparent
        Me.slIstatProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slIstatProvincia.Location = New System.Drawing.Point(284, 75)
        Me.slIstatProvincia.Name = "slIstatProvincia"
        Me.slIstatProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.slIstatProvincia.ndLblText = "Istat provincia"
        Me.slIstatProvincia.ndLblWidth = 90
        Me.slIstatProvincia.Size = New System.Drawing.Size(202, 20)
        Me.slIstatProvincia.TabIndex = 6
        '
        'slIstatComune
        '
        Me.slIstatComune.BackColor = System.Drawing.Color.Transparent
        Me.slIstatComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slIstatComune.Location = New System.Drawing.Point(6, 75)
        Me.slIstatComune.Name = "slIstatComune"
        Me.slIstatComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.slIstatComune.ndLblText = "Istat comune"
        Me.slIstatComune.ndLblWidth = 90
        Me.slIstatComune.Size = New System.Drawing.Size(215, 20)
        Me.slIstatComune.TabIndex = 5
        '
        'slNCivico
        '
        Me.slNCivico.BackColor = System.Drawing.Color.Transparent
        Me.slNCivico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slNCivico.Location = New System.Drawing.Point(379, 49)
        Me.slNCivico.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.slNCivico.Name = "slNCivico"
        Me.slNCivico.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.slNCivico.ndLblText = "Num."
        Me.slNCivico.ndLblWidth = 40
        Me.slNCivico.Size = New System.Drawing.Size(106, 20)
        Me.slNCivico.TabIndex = 4
        '
        'slProvincia
        '
        Me.slProvincia.BackColor = System.Drawing.Color.Transparent
        Me.slProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slProvincia.Location = New System.Drawing.Point(379, 23)
        Me.slProvincia.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.slProvincia.Name = "slProvincia"
        Me.slProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.slProvincia.ndLblText = "Prov."
        Me.slProvincia.ndLblWidth = 40
        Me.slProvincia.Size = New System.Drawing.Size(106, 20)
        Me.slProvincia.TabIndex = 2
        '
        'slComune
        '
        Me.slComune.BackColor = System.Drawing.Color.Transparent
        Me.slComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slComune.Location = New System.Drawing.Point(148, 23)
        Me.slComune.Name = "slComune"
        Me.slComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.slComune.ndLblText = "Comune"
        Me.slComune.ndLblWidth = 60
        Me.slComune.Size = New System.Drawing.Size(217, 20)
        Me.slComune.TabIndex = 1
        '
        'slCAP
        '
        Me.slCAP.BackColor = System.Drawing.Color.Transparent
        Me.slCAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slCAP.Location = New System.Drawing.Point(6, 23)
        Me.slCAP.Name = "slCAP"
        Me.slCAP.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.slCAP.ndLblText = "CAP"
        Me.slCAP.ndLblWidth = 60
        Me.slCAP.ndSfoglia = True
        Me.slCAP.Size = New System.Drawing.Size(136, 20)
        Me.slCAP.TabIndex = 0
        '
        'slIndirizzo
        '
        Me.slIndirizzo.BackColor = System.Drawing.Color.Transparent
        Me.slIndirizzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.slIndirizzo.Location = New System.Drawing.Point(6, 49)
        Me.slIndirizzo.Name = "slIndirizzo"
        Me.slIndirizzo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.slIndirizzo.ndLblText = "Indirizzo"
        Me.slIndirizzo.ndLblWidth = 60
        Me.slIndirizzo.Size = New System.Drawing.Size(359, 20)
        Me.slIndirizzo.TabIndex = 3
        '
        'ragioneSociale
        '
        Me.ragioneSociale.BackColor = System.Drawing.Color.Transparent
        Me.ragioneSociale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ragioneSociale.Location = New System.Drawing.Point(12, 12)
        Me.ragioneSociale.Name = "ragioneSociale"
        Me.ragioneSociale.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ragioneSociale.ndLblText = "Ragione sociale"
        Me.ragioneSociale.Size = New System.Drawing.Size(486, 20)
        Me.ragioneSociale.TabIndex = 0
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
        'partitaIVA
        '
        Me.partitaIVA.BackColor = System.Drawing.Color.Transparent
        Me.partitaIVA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.partitaIVA.Location = New System.Drawing.Point(13, 64)
        Me.partitaIVA.Name = "partitaIVA"
        Me.partitaIVA.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.partitaIVA.ndLblText = "Partita IVA"
        Me.partitaIVA.Size = New System.Drawing.Size(485, 20)
        Me.partitaIVA.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ulMesiAttivita)
        Me.GroupBox1.Controls.Add(Me.ulNAddetti)
        Me.GroupBox1.Controls.Add(Me.ulIstatAttivita)
        Me.GroupBox1.Controls.Add(Me.ulRea)
        Me.GroupBox1.Controls.Add(Me.ulTel)
        Me.GroupBox1.Controls.Add(Me.ulPrefTel)
        Me.GroupBox1.Controls.Add(Me.ulIstatProvincia)
        Me.GroupBox1.Controls.Add(Me.ulIstatComune)
        Me.GroupBox1.Controls.Add(Me.ulNCivico)
        Me.GroupBox1.Controls.Add(Me.ulProvincia)
        Me.GroupBox1.Controls.Add(Me.ulComune)
        Me.GroupBox1.Controls.Add(Me.ulCAP)
        Me.GroupBox1.Controls.Add(Me.ulIndirizzo)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 251)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(494, 187)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Unità locale di recupero rifiuti"
        '
        'ulMesiAttivita
        '
        Me.ulMesiAttivita.BackColor = System.Drawing.Color.Transparent
        Me.ulMesiAttivita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulMesiAttivita.Location = New System.Drawing.Point(283, 153)
        Me.ulMesiAttivita.Name = "ulMesiAttivita"
        Me.ulMesiAttivita.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulMesiAttivita.ndLblText = "Mesi attività"
        Me.ulMesiAttivita.ndLblWidth = 90
        Me.ulMesiAttivita.Size = New System.Drawing.Size(202, 20)
        Me.ulMesiAttivita.TabIndex = 12
        '
        'ulNAddetti
        '
        Me.ulNAddetti.BackColor = System.Drawing.Color.Transparent
        Me.ulNAddetti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulNAddetti.Location = New System.Drawing.Point(6, 153)
        Me.ulNAddetti.Name = "ulNAddetti"
        Me.ulNAddetti.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulNAddetti.ndLblText = "N. addetti"
        Me.ulNAddetti.ndLblWidth = 90
        Me.ulNAddetti.Size = New System.Drawing.Size(215, 20)
        Me.ulNAddetti.TabIndex = 11
        '
        'ulIstatAttivita
        '
        Me.ulIstatAttivita.BackColor = System.Drawing.Color.Transparent
        Me.ulIstatAttivita.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulIstatAttivita.Location = New System.Drawing.Point(253, 127)
        Me.ulIstatAttivita.Name = "ulIstatAttivita"
        Me.ulIstatAttivita.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulIstatAttivita.ndLblText = "Cod. Istat Attività"
        Me.ulIstatAttivita.ndLblWidth = 120
        Me.ulIstatAttivita.Size = New System.Drawing.Size(232, 20)
        Me.ulIstatAttivita.TabIndex = 10
        '
        'ulRea
        '
        Me.ulRea.BackColor = System.Drawing.Color.Transparent
        Me.ulRea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulRea.Location = New System.Drawing.Point(6, 127)
        Me.ulRea.Name = "ulRea"
        Me.ulRea.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulRea.ndLblText = "N. iscr. REA"
        Me.ulRea.ndLblWidth = 90
        Me.ulRea.Size = New System.Drawing.Size(215, 20)
        Me.ulRea.TabIndex = 9
        '
        'ulTel
        '
        Me.ulTel.BackColor = System.Drawing.Color.Transparent
        Me.ulTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulTel.Location = New System.Drawing.Point(284, 101)
        Me.ulTel.Name = "ulTel"
        Me.ulTel.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulTel.ndLblText = "N° telefonico"
        Me.ulTel.ndLblWidth = 90
        Me.ulTel.Size = New System.Drawing.Size(202, 20)
        Me.ulTel.TabIndex = 8
        '
        'ulPrefTel
        '
        Me.ulPrefTel.BackColor = System.Drawing.Color.Transparent
        Me.ulPrefTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulPrefTel.Location = New System.Drawing.Point(6, 101)
        Me.ulPrefTel.Name = "ulPrefTel"
        Me.ulPrefTel.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulPrefTel.ndLblText = "Prefisso"
        Me.ulPrefTel.ndLblWidth = 90
        Me.ulPrefTel.Size = New System.Drawing.Size(215, 20)
        Me.ulPrefTel.TabIndex = 7
        '
        'ulIstatProvincia
        '
        Me.ulIstatProvincia.BackColor = System.Drawing.Color.Transparent
        Me.ulIstatProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulIstatProvincia.Location = New System.Drawing.Point(283, 75)
        Me.ulIstatProvincia.Name = "ulIstatProvincia"
        Me.ulIstatProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulIstatProvincia.ndLblText = "Istat provincia"
        Me.ulIstatProvincia.ndLblWidth = 90
        Me.ulIstatProvincia.Size = New System.Drawing.Size(202, 20)
        Me.ulIstatProvincia.TabIndex = 6
        '
        'ulIstatComune
        '
        Me.ulIstatComune.BackColor = System.Drawing.Color.Transparent
        Me.ulIstatComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulIstatComune.Location = New System.Drawing.Point(6, 75)
        Me.ulIstatComune.Name = "ulIstatComune"
        Me.ulIstatComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulIstatComune.ndLblText = "Istat comune"
        Me.ulIstatComune.ndLblWidth = 90
        Me.ulIstatComune.Size = New System.Drawing.Size(215, 20)
        Me.ulIstatComune.TabIndex = 5
        '
        'ulNCivico
        '
        Me.ulNCivico.BackColor = System.Drawing.Color.Transparent
        Me.ulNCivico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulNCivico.Location = New System.Drawing.Point(379, 49)
        Me.ulNCivico.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.ulNCivico.Name = "ulNCivico"
        Me.ulNCivico.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulNCivico.ndLblText = "Num."
        Me.ulNCivico.ndLblWidth = 40
        Me.ulNCivico.Size = New System.Drawing.Size(106, 20)
        Me.ulNCivico.TabIndex = 4
        '
        'ulProvincia
        '
        Me.ulProvincia.BackColor = System.Drawing.Color.Transparent
        Me.ulProvincia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulProvincia.Location = New System.Drawing.Point(379, 23)
        Me.ulProvincia.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.ulProvincia.Name = "ulProvincia"
        Me.ulProvincia.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulProvincia.ndLblText = "Prov."
        Me.ulProvincia.ndLblWidth = 40
        Me.ulProvincia.Size = New System.Drawing.Size(106, 20)
        Me.ulProvincia.TabIndex = 2
        '
        'ulComune
        '
        Me.ulComune.BackColor = System.Drawing.Color.Transparent
        Me.ulComune.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulComune.Location = New System.Drawing.Point(148, 23)
        Me.ulComune.Name = "ulComune"
        Me.ulComune.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulComune.ndLblText = "Comune"
        Me.ulComune.ndLblWidth = 60
        Me.ulComune.Size = New System.Drawing.Size(217, 20)
        Me.ulComune.TabIndex = 1
        '
        'ulCAP
        '
        Me.ulCAP.BackColor = System.Drawing.Color.Transparent
        Me.ulCAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulCAP.Location = New System.Drawing.Point(6, 23)
        Me.ulCAP.Name = "ulCAP"
        Me.ulCAP.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulCAP.ndLblText = "CAP"
        Me.ulCAP.ndLblWidth = 60
        Me.ulCAP.ndSfoglia = True
        Me.ulCAP.Size = New System.Drawing.Size(136, 20)
        Me.ulCAP.TabIndex = 0
        '
        'ulIndirizzo
        '
        Me.ulIndirizzo.BackColor = System.Drawing.Color.Transparent
        Me.ulIndirizzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ulIndirizzo.Location = New System.Drawing.Point(6, 49)
        Me.ulIndirizzo.Name = "ulIndirizzo"
        Me.ulIndirizzo.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.ulIndirizzo.ndLblText = "Indirizzo"
        Me.ulIndirizzo.ndLblWidth = 60
        Me.ulIndirizzo.Size = New System.Drawing.Size(359, 20)
        Me.ulIndirizzo.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rapLegNome)
        Me.GroupBox4.Controls.Add(Me.rapLegCognome)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 444)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(494, 53)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Rappresentante legale"
        '
        'rapLegNome
        '
        Me.rapLegNome.BackColor = System.Drawing.Color.Transparent
        Me.rapLegNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rapLegNome.Location = New System.Drawing.Point(261, 23)
        Me.rapLegNome.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.rapLegNome.Name = "rapLegNome"
        Me.rapLegNome.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.rapLegNome.ndLblText = "Nome"
        Me.rapLegNome.ndLblWidth = 40
        Me.rapLegNome.Size = New System.Drawing.Size(224, 20)
        Me.rapLegNome.TabIndex = 1
        '
        'rapLegCognome
        '
        Me.rapLegCognome.BackColor = System.Drawing.Color.Transparent
        Me.rapLegCognome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rapLegCognome.Location = New System.Drawing.Point(6, 23)
        Me.rapLegCognome.Name = "rapLegCognome"
        Me.rapLegCognome.ndLblFont = New System.Drawing.Font("Verdana", 8.0!)
        Me.rapLegCognome.ndLblText = "Cognome"
        Me.rapLegCognome.ndLblWidth = 60
        Me.rapLegCognome.Size = New System.Drawing.Size(249, 20)
        Me.rapLegCognome.TabIndex = 0
        '
        'frmMDefaultValue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(521, 559)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.partitaIVA)
        Me.Controls.Add(Me.autAlboData)
        Me.Controls.Add(Me.autAlbo)
        Me.Controls.Add(Me.codiceFiscale)
        Me.Controls.Add(Me.grpDestinazione)
        Me.Controls.Add(Me.ragioneSociale)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMDefaultValue"
        Me.Text = "Dati dell'azienda"
        Me.Controls.SetChildIndex(Me.ragioneSociale, 0)
        Me.Controls.SetChildIndex(Me.grpDestinazione, 0)
        Me.Controls.SetChildIndex(Me.codiceFiscale, 0)
        Me.Controls.SetChildIndex(Me.autAlbo, 0)
        Me.Controls.SetChildIndex(Me.autAlboData, 0)
        Me.Controls.SetChildIndex(Me.partitaIVA, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox4, 0)
        Me.grpDestinazione.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ragioneSociale As nsControls.ndTextBox
    Friend WithEvents grpDestinazione As System.Windows.Forms.GroupBox
    Friend WithEvents slIndirizzo As nsControls.ndTextBox
    Friend WithEvents slNCivico As nsControls.ndTextBox
    Friend WithEvents slProvincia As nsControls.ndTextBox
    Friend WithEvents slComune As nsControls.ndTextBox
    Friend WithEvents slCAP As nsControls.ndTextBox
    Friend WithEvents slIstatProvincia As nsControls.ndTextBox
    Friend WithEvents slIstatComune As nsControls.ndTextBox
    Friend WithEvents codiceFiscale As nsControls.ndTextBox
    Friend WithEvents autAlbo As nsControls.ndTextBox
    Friend WithEvents autAlboData As nsControls.ndTextBox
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
    Friend WithEvents partitaIVA As nsControls.ndTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ulIstatProvincia As nsControls.ndTextBox
    Friend WithEvents ulIstatComune As nsControls.ndTextBox
    Friend WithEvents ulNCivico As nsControls.ndTextBox
    Friend WithEvents ulProvincia As nsControls.ndTextBox
    Friend WithEvents ulComune As nsControls.ndTextBox
    Friend WithEvents ulCAP As nsControls.ndTextBox
    Friend WithEvents ulIndirizzo As nsControls.ndTextBox
    Friend WithEvents slTel As nsControls.ndTextBox
    Friend WithEvents slPrefTel As nsControls.ndTextBox
    Friend WithEvents ulIstatAttivita As nsControls.ndTextBox
    Friend WithEvents ulRea As nsControls.ndTextBox
    Friend WithEvents ulTel As nsControls.ndTextBox
    Friend WithEvents ulPrefTel As nsControls.ndTextBox
    Friend WithEvents ulMesiAttivita As nsControls.ndTextBox
    Friend WithEvents ulNAddetti As nsControls.ndTextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rapLegNome As nsControls.ndTextBox
    Friend WithEvents rapLegCognome As nsControls.ndTextBox

End Class
