Partial Class F_SollecitiPagamenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SollecitiPagamenti))
        Dim DataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ReimpostaModelliDefault = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PanelCorpo = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrLeft = New System.Windows.Forms.ToolStripButton()
        Me.tbrCenter = New System.Windows.Forms.ToolStripButton()
        Me.tbrRight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrElenchiPuntati = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrColore = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tbrBold = New System.Windows.Forms.ToolStripButton()
        Me.tbrItalic = New System.Windows.Forms.ToolStripButton()
        Me.tbrUnderline = New System.Windows.Forms.ToolStripButton()
        Me.tbrOpzioniSelezionate = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.tbrFont = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Corpo = New System.Windows.Forms.RichTextBox()
        Me.ColoreInfo = New System.Windows.Forms.TextBox()
        Me.Cancella = New System.Windows.Forms.Button()
        Me.Nuovo = New System.Windows.Forms.Button()
        Me.Registra = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Indice = New System.Windows.Forms.ComboBox()
        Me.Nome = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.InserisciTotaleScadenze = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DeselezionaTutti = New System.Windows.Forms.Button()
        Me.SelezionaTutti = New System.Windows.Forms.Button()
        Me.TotaleAvere = New System.Windows.Forms.TextBox()
        Me.TotaleDare = New System.Windows.Forms.TextBox()
        Me.EmailAnagrafica = New System.Windows.Forms.TextBox()
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ResetCampiDate = New System.Windows.Forms.Button()
        Me.Mese = New System.Windows.Forms.ComboBox()
        Me.Dal = New System.Windows.Forms.TextBox()
        Me.Anno = New System.Windows.Forms.ComboBox()
        Me.MeseCorrente = New System.Windows.Forms.Button()
        Me.Al = New System.Windows.Forms.TextBox()
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox()
        Me.ResetCampiAnagrafica = New System.Windows.Forms.Button()
        Me.RagioneSociale = New System.Windows.Forms.ComboBox()
        Me.TestoRTFModelloEmailSollecitoDefault = New System.Windows.Forms.TextBox()
        Me.TestoRTFModelloLetteraSollecitoDefault = New System.Windows.Forms.TextBox()
        Me.CorpoDaInviare = New System.Windows.Forms.RichTextBox()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.RTF = New System.Windows.Forms.TextBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.InfoBancaAssociata = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BancaAssociata = New System.Windows.Forms.TextBox()
        Me.CodiceBancaAssociata = New System.Windows.Forms.ComboBox()
        Me.BicAssociata = New System.Windows.Forms.TextBox()
        Me.AgenziaAssociata = New System.Windows.Forms.TextBox()
        Me.IbanAssociata = New System.Windows.Forms.TextBox()
        Me.ImmagineInfoBlu = New System.Windows.Forms.PictureBox()
        Me.ImmagineInfoGrigia = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.InviaEmail = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaPDF = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PanelCorpo.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.InfoBancaAssociata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineInfoBlu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineInfoGrigia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ReimpostaModelliDefault)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.ColoreInfo)
        Me.GroupBox1.Controls.Add(Me.Cancella)
        Me.GroupBox1.Controls.Add(Me.Nuovo)
        Me.GroupBox1.Controls.Add(Me.Registra)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Indice)
        Me.GroupBox1.Controls.Add(Me.Nome)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(987, 370)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(983, 16)
        Me.Label1.TabIndex = 290
        Me.Label1.Text = "Sollecito di Pagamento"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ReimpostaModelliDefault
        '
        Me.ReimpostaModelliDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReimpostaModelliDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ReimpostaModelliDefault.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReimpostaModelliDefault.Image = CType(resources.GetObject("ReimpostaModelliDefault.Image"), System.Drawing.Image)
        Me.ReimpostaModelliDefault.Location = New System.Drawing.Point(937, 31)
        Me.ReimpostaModelliDefault.Name = "ReimpostaModelliDefault"
        Me.ReimpostaModelliDefault.Size = New System.Drawing.Size(46, 25)
        Me.ReimpostaModelliDefault.TabIndex = 289
        Me.ReimpostaModelliDefault.TabStop = False
        Me.ReimpostaModelliDefault.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PanelCorpo)
        Me.Panel1.Location = New System.Drawing.Point(71, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(911, 307)
        Me.Panel1.TabIndex = 288
        '
        'PanelCorpo
        '
        Me.PanelCorpo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCorpo.BackColor = System.Drawing.Color.White
        Me.PanelCorpo.Controls.Add(Me.ToolStrip1)
        Me.PanelCorpo.Controls.Add(Me.Corpo)
        Me.PanelCorpo.Location = New System.Drawing.Point(6, 4)
        Me.PanelCorpo.Name = "PanelCorpo"
        Me.PanelCorpo.Size = New System.Drawing.Size(897, 295)
        Me.PanelCorpo.TabIndex = 255
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.tbrLeft, Me.tbrCenter, Me.tbrRight, Me.ToolStripSeparator2, Me.tbrElenchiPuntati, Me.ToolStripSeparator4, Me.tbrColore, Me.ToolStripButton2, Me.tbrBold, Me.tbrItalic, Me.tbrUnderline, Me.tbrOpzioniSelezionate, Me.ToolStripSeparator6, Me.ToolStripLabel1, Me.tbrFont, Me.ToolStripSeparator5})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(898, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tbrLeft
        '
        Me.tbrLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrLeft.Image = CType(resources.GetObject("tbrLeft.Image"), System.Drawing.Image)
        Me.tbrLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrLeft.Name = "tbrLeft"
        Me.tbrLeft.Size = New System.Drawing.Size(23, 22)
        Me.tbrLeft.Text = "Sinistra"
        '
        'tbrCenter
        '
        Me.tbrCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrCenter.Image = CType(resources.GetObject("tbrCenter.Image"), System.Drawing.Image)
        Me.tbrCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrCenter.Name = "tbrCenter"
        Me.tbrCenter.Size = New System.Drawing.Size(23, 22)
        Me.tbrCenter.Text = "Centro"
        '
        'tbrRight
        '
        Me.tbrRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrRight.Image = CType(resources.GetObject("tbrRight.Image"), System.Drawing.Image)
        Me.tbrRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrRight.Name = "tbrRight"
        Me.tbrRight.Size = New System.Drawing.Size(23, 22)
        Me.tbrRight.Text = "Destra"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tbrElenchiPuntati
        '
        Me.tbrElenchiPuntati.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrElenchiPuntati.Image = CType(resources.GetObject("tbrElenchiPuntati.Image"), System.Drawing.Image)
        Me.tbrElenchiPuntati.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrElenchiPuntati.Name = "tbrElenchiPuntati"
        Me.tbrElenchiPuntati.Size = New System.Drawing.Size(23, 22)
        Me.tbrElenchiPuntati.Text = "Elenchi Puntati"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tbrColore
        '
        Me.tbrColore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrColore.Image = CType(resources.GetObject("tbrColore.Image"), System.Drawing.Image)
        Me.tbrColore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrColore.Name = "tbrColore"
        Me.tbrColore.Size = New System.Drawing.Size(23, 22)
        Me.tbrColore.Text = "Colore"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(6, 25)
        '
        'tbrBold
        '
        Me.tbrBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrBold.Image = CType(resources.GetObject("tbrBold.Image"), System.Drawing.Image)
        Me.tbrBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrBold.Name = "tbrBold"
        Me.tbrBold.Size = New System.Drawing.Size(23, 22)
        Me.tbrBold.Text = "Grassetto"
        '
        'tbrItalic
        '
        Me.tbrItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrItalic.Image = CType(resources.GetObject("tbrItalic.Image"), System.Drawing.Image)
        Me.tbrItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrItalic.Name = "tbrItalic"
        Me.tbrItalic.Size = New System.Drawing.Size(23, 22)
        Me.tbrItalic.Text = "Corsivo"
        '
        'tbrUnderline
        '
        Me.tbrUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrUnderline.Image = CType(resources.GetObject("tbrUnderline.Image"), System.Drawing.Image)
        Me.tbrUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrUnderline.Name = "tbrUnderline"
        Me.tbrUnderline.Size = New System.Drawing.Size(23, 22)
        Me.tbrUnderline.Text = "Sottolineato"
        '
        'tbrOpzioniSelezionate
        '
        Me.tbrOpzioniSelezionate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrOpzioniSelezionate.Name = "tbrOpzioniSelezionate"
        Me.tbrOpzioniSelezionate.Size = New System.Drawing.Size(122, 22)
        Me.tbrOpzioniSelezionate.Text = "tbrOpzioniSelezionate"
        Me.tbrOpzioniSelezionate.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripLabel1.Text = "Font:"
        '
        'tbrFont
        '
        Me.tbrFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrFont.Image = CType(resources.GetObject("tbrFont.Image"), System.Drawing.Image)
        Me.tbrFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrFont.Name = "tbrFont"
        Me.tbrFont.Size = New System.Drawing.Size(35, 22)
        Me.tbrFont.Text = "Font"
        Me.tbrFont.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'Corpo
        '
        Me.Corpo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Corpo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Corpo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Corpo.Location = New System.Drawing.Point(3, 27)
        Me.Corpo.Name = "Corpo"
        Me.Corpo.Size = New System.Drawing.Size(891, 265)
        Me.Corpo.TabIndex = 1
        Me.Corpo.Text = ""
        '
        'ColoreInfo
        '
        Me.ColoreInfo.BackColor = System.Drawing.SystemColors.Info
        Me.ColoreInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColoreInfo.Location = New System.Drawing.Point(18, 174)
        Me.ColoreInfo.Name = "ColoreInfo"
        Me.ColoreInfo.Size = New System.Drawing.Size(33, 21)
        Me.ColoreInfo.TabIndex = 281
        Me.ColoreInfo.TabStop = False
        Me.ColoreInfo.Visible = False
        '
        'Cancella
        '
        Me.Cancella.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancella.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancella.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancella.Location = New System.Drawing.Point(818, 31)
        Me.Cancella.Name = "Cancella"
        Me.Cancella.Size = New System.Drawing.Size(120, 25)
        Me.Cancella.TabIndex = 280
        Me.Cancella.TabStop = False
        Me.Cancella.Text = "Cancella"
        Me.Cancella.UseVisualStyleBackColor = True
        '
        'Nuovo
        '
        Me.Nuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Nuovo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Nuovo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nuovo.Location = New System.Drawing.Point(699, 31)
        Me.Nuovo.Name = "Nuovo"
        Me.Nuovo.Size = New System.Drawing.Size(120, 25)
        Me.Nuovo.TabIndex = 279
        Me.Nuovo.TabStop = False
        Me.Nuovo.Text = "Nuovo"
        Me.Nuovo.UseVisualStyleBackColor = True
        '
        'Registra
        '
        Me.Registra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Registra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Registra.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Registra.Location = New System.Drawing.Point(573, 31)
        Me.Registra.Name = "Registra"
        Me.Registra.Size = New System.Drawing.Size(127, 25)
        Me.Registra.TabIndex = 278
        Me.Registra.TabStop = False
        Me.Registra.Text = "Crea"
        Me.Registra.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(25, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 155
        Me.Label4.Text = "Testo:"
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.FormattingEnabled = True
        Me.Indice.Location = New System.Drawing.Point(18, 127)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(49, 23)
        Me.Indice.TabIndex = 151
        Me.Indice.TabStop = False
        Me.Indice.Visible = False
        '
        'Nome
        '
        Me.Nome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Nome.BackColor = System.Drawing.Color.White
        Me.Nome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nome.FormattingEnabled = True
        Me.Nome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Nome.IntegralHeight = False
        Me.Nome.ItemHeight = 15
        Me.Nome.Location = New System.Drawing.Point(71, 32)
        Me.Nome.MaxLength = 255
        Me.Nome.Name = "Nome"
        Me.Nome.Size = New System.Drawing.Size(501, 23)
        Me.Nome.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(13, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 15)
        Me.Label2.TabIndex = 149
        Me.Label2.Text = "Modello:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.InserisciTotaleScadenze)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox2.Location = New System.Drawing.Point(995, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(265, 230)
        Me.GroupBox2.TabIndex = 156
        Me.GroupBox2.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(11, 193)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 15)
        Me.Label11.TabIndex = 172
        Me.Label11.Text = "- {{data}}"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(20, 211)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(91, 15)
        Me.Label16.TabIndex = 171
        Me.Label16.Text = "Data del giorno"
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(2, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(261, 16)
        Me.Label6.TabIndex = 170
        Me.Label6.Text = "Legenda"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(11, 154)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(149, 15)
        Me.Label14.TabIndex = 169
        Me.Label14.Text = "- {{coordinate-bancarie}}"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(20, 172)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(227, 15)
        Me.Label15.TabIndex = 168
        Me.Label15.Text = "Banca sulla quale ricevere il pagamento"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(11, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 15)
        Me.Label3.TabIndex = 167
        Me.Label3.Text = "- {{ragione-sociale}}"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(20, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(215, 15)
        Me.Label12.TabIndex = 166
        Me.Label12.Text = "Ragione sociale della propria azienda"
        '
        'InserisciTotaleScadenze
        '
        Me.InserisciTotaleScadenze.AutoSize = True
        Me.InserisciTotaleScadenze.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciTotaleScadenze.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InserisciTotaleScadenze.Location = New System.Drawing.Point(149, 132)
        Me.InserisciTotaleScadenze.Name = "InserisciTotaleScadenze"
        Me.InserisciTotaleScadenze.Size = New System.Drawing.Size(113, 19)
        Me.InserisciTotaleScadenze.TabIndex = 165
        Me.InserisciTotaleScadenze.TabStop = False
        Me.InserisciTotaleScadenze.Text = "inserisci totale )"
        Me.InserisciTotaleScadenze.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(11, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 15)
        Me.Label5.TabIndex = 164
        Me.Label5.Text = "- {{dettaglio-scadenze}}"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(20, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(130, 15)
        Me.Label7.TabIndex = 163
        Me.Label7.Text = "Scadenze da saldare ("
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(11, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(164, 15)
        Me.Label10.TabIndex = 160
        Me.Label10.Text = "- {{ragione-sociale-cliente}}"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(20, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(224, 15)
        Me.Label9.TabIndex = 159
        Me.Label9.Text = "Ragione sociale del cliente destinatario"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.DeselezionaTutti)
        Me.GroupBox3.Controls.Add(Me.SelezionaTutti)
        Me.GroupBox3.Controls.Add(Me.TotaleAvere)
        Me.GroupBox3.Controls.Add(Me.TotaleDare)
        Me.GroupBox3.Controls.Add(Me.EmailAnagrafica)
        Me.GroupBox3.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Griglia)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox3.Location = New System.Drawing.Point(4, 422)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1256, 260)
        Me.GroupBox3.TabIndex = 277
        Me.GroupBox3.TabStop = False
        '
        'DeselezionaTutti
        '
        Me.DeselezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeselezionaTutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeselezionaTutti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeselezionaTutti.ForeColor = System.Drawing.Color.Black
        Me.DeselezionaTutti.Image = CType(resources.GetObject("DeselezionaTutti.Image"), System.Drawing.Image)
        Me.DeselezionaTutti.Location = New System.Drawing.Point(1212, 65)
        Me.DeselezionaTutti.Name = "DeselezionaTutti"
        Me.DeselezionaTutti.Size = New System.Drawing.Size(21, 21)
        Me.DeselezionaTutti.TabIndex = 184
        Me.DeselezionaTutti.TabStop = False
        Me.DeselezionaTutti.UseVisualStyleBackColor = True
        '
        'SelezionaTutti
        '
        Me.SelezionaTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaTutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaTutti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaTutti.ForeColor = System.Drawing.Color.Black
        Me.SelezionaTutti.Image = CType(resources.GetObject("SelezionaTutti.Image"), System.Drawing.Image)
        Me.SelezionaTutti.Location = New System.Drawing.Point(1192, 65)
        Me.SelezionaTutti.Name = "SelezionaTutti"
        Me.SelezionaTutti.Size = New System.Drawing.Size(21, 21)
        Me.SelezionaTutti.TabIndex = 183
        Me.SelezionaTutti.TabStop = False
        Me.SelezionaTutti.UseVisualStyleBackColor = True
        '
        'TotaleAvere
        '
        Me.TotaleAvere.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotaleAvere.Location = New System.Drawing.Point(451, 144)
        Me.TotaleAvere.Name = "TotaleAvere"
        Me.TotaleAvere.ReadOnly = True
        Me.TotaleAvere.Size = New System.Drawing.Size(107, 21)
        Me.TotaleAvere.TabIndex = 284
        Me.TotaleAvere.TabStop = False
        Me.TotaleAvere.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TotaleAvere.Visible = False
        '
        'TotaleDare
        '
        Me.TotaleDare.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotaleDare.Location = New System.Drawing.Point(451, 123)
        Me.TotaleDare.Name = "TotaleDare"
        Me.TotaleDare.ReadOnly = True
        Me.TotaleDare.Size = New System.Drawing.Size(107, 21)
        Me.TotaleDare.TabIndex = 283
        Me.TotaleDare.TabStop = False
        Me.TotaleDare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TotaleDare.Visible = False
        '
        'EmailAnagrafica
        '
        Me.EmailAnagrafica.BackColor = System.Drawing.Color.White
        Me.EmailAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailAnagrafica.Location = New System.Drawing.Point(590, 207)
        Me.EmailAnagrafica.Name = "EmailAnagrafica"
        Me.EmailAnagrafica.Size = New System.Drawing.Size(140, 21)
        Me.EmailAnagrafica.TabIndex = 282
        Me.EmailAnagrafica.TabStop = False
        Me.EmailAnagrafica.Visible = False
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(480, 173)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.IndiceAnagrafica.TabIndex = 155
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Location = New System.Drawing.Point(1049, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(200, 14)
        Me.Label21.TabIndex = 176
        Me.Label21.Text = """Doppio Click"" per filtrare per cliente ..."
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(4, 63)
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(1248, 193)
        Me.Griglia.TabIndex = 150
        Me.Griglia.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(3, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1250, 18)
        Me.Label8.TabIndex = 149
        Me.Label8.Text = "Scadenze non saldate"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.ResetCampiDate)
        Me.GroupBox5.Controls.Add(Me.Mese)
        Me.GroupBox5.Controls.Add(Me.Dal)
        Me.GroupBox5.Controls.Add(Me.Anno)
        Me.GroupBox5.Controls.Add(Me.MeseCorrente)
        Me.GroupBox5.Controls.Add(Me.Al)
        Me.GroupBox5.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBox5.Controls.Add(Me.ResetCampiAnagrafica)
        Me.GroupBox5.Controls.Add(Me.RagioneSociale)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox5.Location = New System.Drawing.Point(4, 23)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(1248, 39)
        Me.GroupBox5.TabIndex = 157
        Me.GroupBox5.TabStop = False
        '
        'ResetCampiDate
        '
        Me.ResetCampiDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCampiDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiDate.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiDate.Image = CType(resources.GetObject("ResetCampiDate.Image"), System.Drawing.Image)
        Me.ResetCampiDate.Location = New System.Drawing.Point(1220, 10)
        Me.ResetCampiDate.Name = "ResetCampiDate"
        Me.ResetCampiDate.Size = New System.Drawing.Size(25, 25)
        Me.ResetCampiDate.TabIndex = 179
        Me.ResetCampiDate.TabStop = False
        Me.ResetCampiDate.UseVisualStyleBackColor = True
        '
        'Mese
        '
        Me.Mese.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Mese.BackColor = System.Drawing.Color.White
        Me.Mese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mese.FormattingEnabled = True
        Me.Mese.IntegralHeight = False
        Me.Mese.Items.AddRange(New Object() {"", "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.Mese.Location = New System.Drawing.Point(898, 11)
        Me.Mese.Name = "Mese"
        Me.Mese.Size = New System.Drawing.Size(220, 23)
        Me.Mese.TabIndex = 177
        Me.Mese.TabStop = False
        '
        'Dal
        '
        Me.Dal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dal.BackColor = System.Drawing.Color.White
        Me.Dal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dal.Location = New System.Drawing.Point(706, 11)
        Me.Dal.Multiline = True
        Me.Dal.Name = "Dal"
        Me.Dal.Size = New System.Drawing.Size(95, 23)
        Me.Dal.TabIndex = 174
        Me.Dal.TabStop = False
        Me.Dal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Anno
        '
        Me.Anno.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Anno.BackColor = System.Drawing.Color.White
        Me.Anno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Anno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anno.FormattingEnabled = True
        Me.Anno.IntegralHeight = False
        Me.Anno.Location = New System.Drawing.Point(1119, 11)
        Me.Anno.Name = "Anno"
        Me.Anno.Size = New System.Drawing.Size(77, 23)
        Me.Anno.TabIndex = 176
        Me.Anno.TabStop = False
        '
        'MeseCorrente
        '
        Me.MeseCorrente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MeseCorrente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MeseCorrente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MeseCorrente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MeseCorrente.Location = New System.Drawing.Point(1196, 10)
        Me.MeseCorrente.Name = "MeseCorrente"
        Me.MeseCorrente.Size = New System.Drawing.Size(25, 25)
        Me.MeseCorrente.TabIndex = 178
        Me.MeseCorrente.TabStop = False
        Me.MeseCorrente.Text = "M"
        Me.MeseCorrente.UseVisualStyleBackColor = True
        '
        'Al
        '
        Me.Al.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Al.BackColor = System.Drawing.Color.White
        Me.Al.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Al.Location = New System.Drawing.Point(802, 11)
        Me.Al.Multiline = True
        Me.Al.Name = "Al"
        Me.Al.Size = New System.Drawing.Size(95, 23)
        Me.Al.TabIndex = 175
        Me.Al.TabStop = False
        Me.Al.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.CodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(4, 11)
        Me.CodiceAnagrafica.Multiline = True
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(76, 23)
        Me.CodiceAnagrafica.TabIndex = 151
        '
        'ResetCampiAnagrafica
        '
        Me.ResetCampiAnagrafica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCampiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiAnagrafica.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiAnagrafica.Image = CType(resources.GetObject("ResetCampiAnagrafica.Image"), System.Drawing.Image)
        Me.ResetCampiAnagrafica.Location = New System.Drawing.Point(681, 10)
        Me.ResetCampiAnagrafica.Name = "ResetCampiAnagrafica"
        Me.ResetCampiAnagrafica.Size = New System.Drawing.Size(25, 25)
        Me.ResetCampiAnagrafica.TabIndex = 156
        Me.ResetCampiAnagrafica.TabStop = False
        Me.ResetCampiAnagrafica.UseVisualStyleBackColor = True
        '
        'RagioneSociale
        '
        Me.RagioneSociale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RagioneSociale.BackColor = System.Drawing.Color.White
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.ItemHeight = 15
        Me.RagioneSociale.Location = New System.Drawing.Point(81, 11)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(600, 23)
        Me.RagioneSociale.TabIndex = 152
        '
        'TestoRTFModelloEmailSollecitoDefault
        '
        Me.TestoRTFModelloEmailSollecitoDefault.Location = New System.Drawing.Point(6, 160)
        Me.TestoRTFModelloEmailSollecitoDefault.Multiline = True
        Me.TestoRTFModelloEmailSollecitoDefault.Name = "TestoRTFModelloEmailSollecitoDefault"
        Me.TestoRTFModelloEmailSollecitoDefault.ReadOnly = True
        Me.TestoRTFModelloEmailSollecitoDefault.Size = New System.Drawing.Size(270, 32)
        Me.TestoRTFModelloEmailSollecitoDefault.TabIndex = 287
        Me.TestoRTFModelloEmailSollecitoDefault.TabStop = False
        Me.TestoRTFModelloEmailSollecitoDefault.Text = resources.GetString("TestoRTFModelloEmailSollecitoDefault.Text")
        Me.TestoRTFModelloEmailSollecitoDefault.Visible = False
        '
        'TestoRTFModelloLetteraSollecitoDefault
        '
        Me.TestoRTFModelloLetteraSollecitoDefault.Location = New System.Drawing.Point(6, 211)
        Me.TestoRTFModelloLetteraSollecitoDefault.Multiline = True
        Me.TestoRTFModelloLetteraSollecitoDefault.Name = "TestoRTFModelloLetteraSollecitoDefault"
        Me.TestoRTFModelloLetteraSollecitoDefault.ReadOnly = True
        Me.TestoRTFModelloLetteraSollecitoDefault.Size = New System.Drawing.Size(270, 39)
        Me.TestoRTFModelloLetteraSollecitoDefault.TabIndex = 286
        Me.TestoRTFModelloLetteraSollecitoDefault.TabStop = False
        Me.TestoRTFModelloLetteraSollecitoDefault.Text = resources.GetString("TestoRTFModelloLetteraSollecitoDefault.Text")
        Me.TestoRTFModelloLetteraSollecitoDefault.Visible = False
        '
        'CorpoDaInviare
        '
        Me.CorpoDaInviare.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CorpoDaInviare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CorpoDaInviare.Location = New System.Drawing.Point(6, 19)
        Me.CorpoDaInviare.Name = "CorpoDaInviare"
        Me.CorpoDaInviare.Size = New System.Drawing.Size(260, 47)
        Me.CorpoDaInviare.TabIndex = 284
        Me.CorpoDaInviare.TabStop = False
        Me.CorpoDaInviare.Text = ""
        Me.CorpoDaInviare.Visible = False
        '
        'RTF
        '
        Me.RTF.Location = New System.Drawing.Point(6, 67)
        Me.RTF.Multiline = True
        Me.RTF.Name = "RTF"
        Me.RTF.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.RTF.Size = New System.Drawing.Size(260, 44)
        Me.RTF.TabIndex = 285
        Me.RTF.TabStop = False
        Me.RTF.Visible = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(6, 117)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(260, 39)
        Me.RichTextBox1.TabIndex = 287
        Me.RichTextBox1.TabStop = False
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.InfoBancaAssociata)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.BancaAssociata)
        Me.GroupBox6.Controls.Add(Me.CodiceBancaAssociata)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox6.Location = New System.Drawing.Point(995, 281)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(265, 77)
        Me.GroupBox6.TabIndex = 289
        Me.GroupBox6.TabStop = False
        '
        'InfoBancaAssociata
        '
        Me.InfoBancaAssociata.Cursor = System.Windows.Forms.Cursors.Default
        Me.InfoBancaAssociata.Image = CType(resources.GetObject("InfoBancaAssociata.Image"), System.Drawing.Image)
        Me.InfoBancaAssociata.Location = New System.Drawing.Point(245, 29)
        Me.InfoBancaAssociata.Name = "InfoBancaAssociata"
        Me.InfoBancaAssociata.Size = New System.Drawing.Size(16, 16)
        Me.InfoBancaAssociata.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InfoBancaAssociata.TabIndex = 171
        Me.InfoBancaAssociata.TabStop = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Location = New System.Drawing.Point(2, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(261, 16)
        Me.Label13.TabIndex = 149
        Me.Label13.Text = "Banca"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BancaAssociata
        '
        Me.BancaAssociata.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BancaAssociata.Enabled = False
        Me.BancaAssociata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BancaAssociata.Location = New System.Drawing.Point(2, 51)
        Me.BancaAssociata.MaxLength = 255
        Me.BancaAssociata.Multiline = True
        Me.BancaAssociata.Name = "BancaAssociata"
        Me.BancaAssociata.Size = New System.Drawing.Size(261, 23)
        Me.BancaAssociata.TabIndex = 169
        '
        'CodiceBancaAssociata
        '
        Me.CodiceBancaAssociata.BackColor = System.Drawing.Color.White
        Me.CodiceBancaAssociata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceBancaAssociata.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceBancaAssociata.FormattingEnabled = True
        Me.CodiceBancaAssociata.IntegralHeight = False
        Me.CodiceBancaAssociata.Location = New System.Drawing.Point(2, 26)
        Me.CodiceBancaAssociata.Name = "CodiceBancaAssociata"
        Me.CodiceBancaAssociata.Size = New System.Drawing.Size(240, 23)
        Me.CodiceBancaAssociata.TabIndex = 170
        '
        'BicAssociata
        '
        Me.BicAssociata.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BicAssociata.Enabled = False
        Me.BicAssociata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BicAssociata.Location = New System.Drawing.Point(141, 279)
        Me.BicAssociata.MaxLength = 255
        Me.BicAssociata.Name = "BicAssociata"
        Me.BicAssociata.Size = New System.Drawing.Size(75, 21)
        Me.BicAssociata.TabIndex = 292
        Me.BicAssociata.Visible = False
        '
        'AgenziaAssociata
        '
        Me.AgenziaAssociata.BackColor = System.Drawing.Color.WhiteSmoke
        Me.AgenziaAssociata.Enabled = False
        Me.AgenziaAssociata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgenziaAssociata.Location = New System.Drawing.Point(6, 256)
        Me.AgenziaAssociata.MaxLength = 255
        Me.AgenziaAssociata.Name = "AgenziaAssociata"
        Me.AgenziaAssociata.Size = New System.Drawing.Size(210, 21)
        Me.AgenziaAssociata.TabIndex = 290
        Me.AgenziaAssociata.Visible = False
        '
        'IbanAssociata
        '
        Me.IbanAssociata.BackColor = System.Drawing.Color.WhiteSmoke
        Me.IbanAssociata.Enabled = False
        Me.IbanAssociata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IbanAssociata.Location = New System.Drawing.Point(6, 279)
        Me.IbanAssociata.MaxLength = 255
        Me.IbanAssociata.Name = "IbanAssociata"
        Me.IbanAssociata.Size = New System.Drawing.Size(129, 21)
        Me.IbanAssociata.TabIndex = 291
        Me.IbanAssociata.Visible = False
        '
        'ImmagineInfoBlu
        '
        Me.ImmagineInfoBlu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineInfoBlu.Image = CType(resources.GetObject("ImmagineInfoBlu.Image"), System.Drawing.Image)
        Me.ImmagineInfoBlu.Location = New System.Drawing.Point(41, 306)
        Me.ImmagineInfoBlu.Name = "ImmagineInfoBlu"
        Me.ImmagineInfoBlu.Size = New System.Drawing.Size(18, 18)
        Me.ImmagineInfoBlu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineInfoBlu.TabIndex = 294
        Me.ImmagineInfoBlu.TabStop = False
        Me.ImmagineInfoBlu.Visible = False
        '
        'ImmagineInfoGrigia
        '
        Me.ImmagineInfoGrigia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineInfoGrigia.Image = CType(resources.GetObject("ImmagineInfoGrigia.Image"), System.Drawing.Image)
        Me.ImmagineInfoGrigia.Location = New System.Drawing.Point(6, 306)
        Me.ImmagineInfoGrigia.Name = "ImmagineInfoGrigia"
        Me.ImmagineInfoGrigia.Size = New System.Drawing.Size(18, 18)
        Me.ImmagineInfoGrigia.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineInfoGrigia.TabIndex = 293
        Me.ImmagineInfoGrigia.TabStop = False
        Me.ImmagineInfoGrigia.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CorpoDaInviare)
        Me.GroupBox7.Controls.Add(Me.ImmagineInfoBlu)
        Me.GroupBox7.Controls.Add(Me.TestoRTFModelloLetteraSollecitoDefault)
        Me.GroupBox7.Controls.Add(Me.ImmagineInfoGrigia)
        Me.GroupBox7.Controls.Add(Me.RTF)
        Me.GroupBox7.Controls.Add(Me.BicAssociata)
        Me.GroupBox7.Controls.Add(Me.RichTextBox1)
        Me.GroupBox7.Controls.Add(Me.AgenziaAssociata)
        Me.GroupBox7.Controls.Add(Me.IbanAssociata)
        Me.GroupBox7.Controls.Add(Me.TestoRTFModelloEmailSollecitoDefault)
        Me.GroupBox7.Location = New System.Drawing.Point(1300, 73)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(283, 331)
        Me.GroupBox7.TabIndex = 295
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "GroupBox7"
        Me.GroupBox7.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.InviaEmail, Me.CreaPDF})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip1.TabIndex = 296
        Me.MenuStrip1.Text = "MenuStrip2"
        '
        'Chiudi
        '
        Me.Chiudi.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Chiudi.AutoSize = False
        Me.Chiudi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chiudi.ForeColor = System.Drawing.Color.Black
        Me.Chiudi.Image = CType(resources.GetObject("Chiudi.Image"), System.Drawing.Image)
        Me.Chiudi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Chiudi.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(60, 50)
        Me.Chiudi.Text = "Chiudi"
        Me.Chiudi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chiudi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'InviaEmail
        '
        Me.InviaEmail.AutoSize = False
        Me.InviaEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InviaEmail.ForeColor = System.Drawing.Color.Black
        Me.InviaEmail.Image = CType(resources.GetObject("InviaEmail.Image"), System.Drawing.Image)
        Me.InviaEmail.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.InviaEmail.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InviaEmail.Name = "InviaEmail"
        Me.InviaEmail.Size = New System.Drawing.Size(100, 50)
        Me.InviaEmail.Text = "Invia Email"
        Me.InviaEmail.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.InviaEmail.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CreaPDF
        '
        Me.CreaPDF.AutoSize = False
        Me.CreaPDF.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaPDF.ForeColor = System.Drawing.Color.Black
        Me.CreaPDF.Image = CType(resources.GetObject("CreaPDF.Image"), System.Drawing.Image)
        Me.CreaPDF.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CreaPDF.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CreaPDF.Name = "CreaPDF"
        Me.CreaPDF.Size = New System.Drawing.Size(100, 50)
        Me.CreaPDF.Text = "Stampa / PDF"
        Me.CreaPDF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CreaPDF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(804, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(396, 43)
        Me.LabelMenuTitolo.TabIndex = 302
        Me.LabelMenuTitolo.Text = "» solleciti pagamenti ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1266, 6)
        Me.ProgressBarMenu.TabIndex = 309
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(995, 353)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(265, 71)
        Me.GroupBox4.TabIndex = 313
        Me.GroupBox4.TabStop = False
        '
        'F_SollecitiPagamenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_SollecitiPagamenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Solleciti Pagamenti"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.PanelCorpo.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.InfoBancaAssociata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineInfoBlu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineInfoGrigia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
