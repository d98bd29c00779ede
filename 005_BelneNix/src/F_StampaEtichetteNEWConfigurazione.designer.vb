Partial Class F_StampaEtichetteNEWConfigurazione
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_StampaEtichetteNEWConfigurazione))
        Me.LabelMenuTitolo = New System.Windows.Forms.Label
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem
        Me.Salva = New System.Windows.Forms.ToolStripMenuItem
        Me.Cancella = New System.Windows.Forms.ToolStripMenuItem
        Me.Nuova = New System.Windows.Forms.ToolStripMenuItem
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem
        Me.ReimpostaConfirurazioniDefault = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Riga5Verticale = New System.Windows.Forms.CheckBox
        Me.Riga4Verticale = New System.Windows.Forms.CheckBox
        Me.Riga3Verticale = New System.Windows.Forms.CheckBox
        Me.Riga2Verticale = New System.Windows.Forms.CheckBox
        Me.Riga1Verticale = New System.Windows.Forms.CheckBox
        Me.CodiceABarre = New System.Windows.Forms.TextBox
        Me.VisualizzaRiga5 = New System.Windows.Forms.CheckBox
        Me.VisualizzaRiga4 = New System.Windows.Forms.CheckBox
        Me.VisualizzaCodiceABarre = New System.Windows.Forms.CheckBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.VisualizzaRiga3 = New System.Windows.Forms.CheckBox
        Me.VisualizzaRiga2 = New System.Windows.Forms.CheckBox
        Me.VisualizzaRiga1 = New System.Windows.Forms.CheckBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Riga5 = New System.Windows.Forms.TextBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.ColoreRiga5 = New System.Windows.Forms.Button
        Me.GrassettoRiga5 = New System.Windows.Forms.CheckBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.FontRiga5 = New System.Windows.Forms.ComboBox
        Me.DimensioneRiga5 = New System.Windows.Forms.ComboBox
        Me.CorsivoRiga5 = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.YRiga5 = New System.Windows.Forms.TextBox
        Me.XRiga5 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.SoloBarcode = New System.Windows.Forms.CheckBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Riga4 = New System.Windows.Forms.TextBox
        Me.GroupBoxDimensioniBarcode = New System.Windows.Forms.GroupBox
        Me.AltezzaBarcode = New System.Windows.Forms.TextBox
        Me.LarghezzaBarcode = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ColoreRiga4 = New System.Windows.Forms.Button
        Me.GrassettoRiga4 = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.FontRiga4 = New System.Windows.Forms.ComboBox
        Me.DimensioneRiga4 = New System.Windows.Forms.ComboBox
        Me.CorsivoRiga4 = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.TipoQRCode = New System.Windows.Forms.RadioButton
        Me.Label43 = New System.Windows.Forms.Label
        Me.TipoBarcode = New System.Windows.Forms.RadioButton
        Me.Riga1 = New System.Windows.Forms.TextBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.YBarcode = New System.Windows.Forms.TextBox
        Me.XBarcode = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Riga3 = New System.Windows.Forms.TextBox
        Me.Riga2 = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ColoreRiga3 = New System.Windows.Forms.Button
        Me.GrassettoRiga3 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.FontRiga3 = New System.Windows.Forms.ComboBox
        Me.DimensioneRiga3 = New System.Windows.Forms.ComboBox
        Me.CorsivoRiga3 = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.YRiga2 = New System.Windows.Forms.TextBox
        Me.XRiga2 = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.YRiga3 = New System.Windows.Forms.TextBox
        Me.XRiga3 = New System.Windows.Forms.TextBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.YRiga4 = New System.Windows.Forms.TextBox
        Me.XRiga4 = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.YRiga1 = New System.Windows.Forms.TextBox
        Me.XRiga1 = New System.Windows.Forms.TextBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.ColoreRiga1 = New System.Windows.Forms.Button
        Me.GrassettoRiga1 = New System.Windows.Forms.CheckBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.FontRiga1 = New System.Windows.Forms.ComboBox
        Me.DimensioneRiga1 = New System.Windows.Forms.ComboBox
        Me.CorsivoRiga1 = New System.Windows.Forms.CheckBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ColoreRiga2 = New System.Windows.Forms.Button
        Me.GrassettoRiga2 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.FontRiga2 = New System.Windows.Forms.ComboBox
        Me.DimensioneRiga2 = New System.Windows.Forms.ComboBox
        Me.CorsivoRiga2 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.NumeroEtichetteDaStampare = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Stampante = New System.Windows.Forms.ComboBox
        Me.GroupBoxNomeEtichetta = New System.Windows.Forms.GroupBox
        Me.Indice = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.NomeEtichetta = New System.Windows.Forms.ComboBox
        Me.GroupBoxFormatoCarta = New System.Windows.Forms.GroupBox
        Me.CodiceFormatoCarta = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.FormatoCarta = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Verticale = New System.Windows.Forms.RadioButton
        Me.Orizzontale = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.AreaDiStampaWidth = New System.Windows.Forms.ComboBox
        Me.AreaDiStampaHeight = New System.Windows.Forms.ComboBox
        Me.AnteprimaBarcode = New System.Windows.Forms.PictureBox
        Me.Anteprima = New System.Windows.Forms.PictureBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.AltezzaAnteprima = New System.Windows.Forms.TextBox
        Me.LarghezzaAnteprima = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBoxDimensioniBarcode.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBoxNomeEtichetta.SuspendLayout()
        Me.GroupBoxFormatoCarta.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.AnteprimaBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Anteprima, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(550, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(395, 43)
        Me.LabelMenuTitolo.TabIndex = 301
        Me.LabelMenuTitolo.Text = "» configura etichette ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1010, 6)
        Me.ProgressBarMenu.TabIndex = 300
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Salva, Me.Cancella, Me.Nuova, Me.Stampa, Me.ReimpostaConfirurazioniDefault})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1008, 50)
        Me.MenuStrip2.TabIndex = 299
        Me.MenuStrip2.Text = "MenuStrip2"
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
        'Salva
        '
        Me.Salva.AutoSize = False
        Me.Salva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Salva.ForeColor = System.Drawing.Color.Black
        Me.Salva.Image = CType(resources.GetObject("Salva.Image"), System.Drawing.Image)
        Me.Salva.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Salva.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Salva.Name = "Salva"
        Me.Salva.Size = New System.Drawing.Size(80, 50)
        Me.Salva.Text = "Crea"
        Me.Salva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Salva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Cancella
        '
        Me.Cancella.AutoSize = False
        Me.Cancella.Enabled = False
        Me.Cancella.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancella.ForeColor = System.Drawing.Color.Black
        Me.Cancella.Image = CType(resources.GetObject("Cancella.Image"), System.Drawing.Image)
        Me.Cancella.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cancella.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Cancella.Name = "Cancella"
        Me.Cancella.Size = New System.Drawing.Size(80, 50)
        Me.Cancella.Text = "Cancella"
        Me.Cancella.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cancella.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Nuova
        '
        Me.Nuova.AutoSize = False
        Me.Nuova.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nuova.ForeColor = System.Drawing.Color.Black
        Me.Nuova.Image = CType(resources.GetObject("Nuova.Image"), System.Drawing.Image)
        Me.Nuova.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Nuova.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Nuova.Name = "Nuova"
        Me.Nuova.Size = New System.Drawing.Size(80, 50)
        Me.Nuova.Text = "Nuovo"
        Me.Nuova.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Nuova.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Stampa
        '
        Me.Stampa.AutoSize = False
        Me.Stampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stampa.ForeColor = System.Drawing.Color.Black
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Stampa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(90, 50)
        Me.Stampa.Text = "Stampa"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ReimpostaConfirurazioniDefault
        '
        Me.ReimpostaConfirurazioniDefault.AutoSize = False
        Me.ReimpostaConfirurazioniDefault.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReimpostaConfirurazioniDefault.ForeColor = System.Drawing.Color.Black
        Me.ReimpostaConfirurazioniDefault.Image = CType(resources.GetObject("ReimpostaConfirurazioniDefault.Image"), System.Drawing.Image)
        Me.ReimpostaConfirurazioniDefault.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ReimpostaConfirurazioniDefault.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ReimpostaConfirurazioniDefault.Name = "ReimpostaConfirurazioniDefault"
        Me.ReimpostaConfirurazioniDefault.Size = New System.Drawing.Size(140, 50)
        Me.ReimpostaConfirurazioniDefault.Text = "Configurazioni Default"
        Me.ReimpostaConfirurazioniDefault.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ReimpostaConfirurazioniDefault.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Riga5Verticale)
        Me.GroupBox13.Controls.Add(Me.Riga4Verticale)
        Me.GroupBox13.Controls.Add(Me.Riga3Verticale)
        Me.GroupBox13.Controls.Add(Me.Riga2Verticale)
        Me.GroupBox13.Controls.Add(Me.Riga1Verticale)
        Me.GroupBox13.Controls.Add(Me.CodiceABarre)
        Me.GroupBox13.Controls.Add(Me.VisualizzaRiga5)
        Me.GroupBox13.Controls.Add(Me.VisualizzaRiga4)
        Me.GroupBox13.Controls.Add(Me.VisualizzaCodiceABarre)
        Me.GroupBox13.Controls.Add(Me.Label40)
        Me.GroupBox13.Controls.Add(Me.VisualizzaRiga3)
        Me.GroupBox13.Controls.Add(Me.VisualizzaRiga2)
        Me.GroupBox13.Controls.Add(Me.VisualizzaRiga1)
        Me.GroupBox13.Controls.Add(Me.Label31)
        Me.GroupBox13.Controls.Add(Me.Riga5)
        Me.GroupBox13.Controls.Add(Me.GroupBox12)
        Me.GroupBox13.Controls.Add(Me.GroupBox14)
        Me.GroupBox13.Controls.Add(Me.Label25)
        Me.GroupBox13.Controls.Add(Me.Label33)
        Me.GroupBox13.Controls.Add(Me.Label9)
        Me.GroupBox13.Controls.Add(Me.GroupBox19)
        Me.GroupBox13.Controls.Add(Me.Riga4)
        Me.GroupBox13.Controls.Add(Me.GroupBoxDimensioniBarcode)
        Me.GroupBox13.Controls.Add(Me.GroupBox3)
        Me.GroupBox13.Controls.Add(Me.GroupBox16)
        Me.GroupBox13.Controls.Add(Me.Riga1)
        Me.GroupBox13.Controls.Add(Me.GroupBox15)
        Me.GroupBox13.Controls.Add(Me.Label5)
        Me.GroupBox13.Controls.Add(Me.Riga3)
        Me.GroupBox13.Controls.Add(Me.Riga2)
        Me.GroupBox13.Controls.Add(Me.GroupBox2)
        Me.GroupBox13.Controls.Add(Me.Label1)
        Me.GroupBox13.Controls.Add(Me.GroupBox7)
        Me.GroupBox13.Controls.Add(Me.GroupBox8)
        Me.GroupBox13.Controls.Add(Me.GroupBox9)
        Me.GroupBox13.Controls.Add(Me.GroupBox6)
        Me.GroupBox13.Controls.Add(Me.GroupBox18)
        Me.GroupBox13.Controls.Add(Me.GroupBox1)
        Me.GroupBox13.Location = New System.Drawing.Point(525, 55)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(477, 625)
        Me.GroupBox13.TabIndex = 310
        Me.GroupBox13.TabStop = False
        '
        'Riga5Verticale
        '
        Me.Riga5Verticale.AutoSize = True
        Me.Riga5Verticale.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Riga5Verticale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Riga5Verticale.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga5Verticale.ForeColor = System.Drawing.Color.DimGray
        Me.Riga5Verticale.Location = New System.Drawing.Point(406, 546)
        Me.Riga5Verticale.Name = "Riga5Verticale"
        Me.Riga5Verticale.Size = New System.Drawing.Size(68, 18)
        Me.Riga5Verticale.TabIndex = 261
        Me.Riga5Verticale.TabStop = False
        Me.Riga5Verticale.Text = "Verticale"
        Me.Riga5Verticale.UseVisualStyleBackColor = True
        '
        'Riga4Verticale
        '
        Me.Riga4Verticale.AutoSize = True
        Me.Riga4Verticale.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Riga4Verticale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Riga4Verticale.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga4Verticale.ForeColor = System.Drawing.Color.DimGray
        Me.Riga4Verticale.Location = New System.Drawing.Point(406, 446)
        Me.Riga4Verticale.Name = "Riga4Verticale"
        Me.Riga4Verticale.Size = New System.Drawing.Size(68, 18)
        Me.Riga4Verticale.TabIndex = 260
        Me.Riga4Verticale.TabStop = False
        Me.Riga4Verticale.Text = "Verticale"
        Me.Riga4Verticale.UseVisualStyleBackColor = True
        '
        'Riga3Verticale
        '
        Me.Riga3Verticale.AutoSize = True
        Me.Riga3Verticale.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Riga3Verticale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Riga3Verticale.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga3Verticale.ForeColor = System.Drawing.Color.DimGray
        Me.Riga3Verticale.Location = New System.Drawing.Point(406, 346)
        Me.Riga3Verticale.Name = "Riga3Verticale"
        Me.Riga3Verticale.Size = New System.Drawing.Size(68, 18)
        Me.Riga3Verticale.TabIndex = 259
        Me.Riga3Verticale.TabStop = False
        Me.Riga3Verticale.Text = "Verticale"
        Me.Riga3Verticale.UseVisualStyleBackColor = True
        '
        'Riga2Verticale
        '
        Me.Riga2Verticale.AutoSize = True
        Me.Riga2Verticale.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Riga2Verticale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Riga2Verticale.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga2Verticale.ForeColor = System.Drawing.Color.DimGray
        Me.Riga2Verticale.Location = New System.Drawing.Point(406, 246)
        Me.Riga2Verticale.Name = "Riga2Verticale"
        Me.Riga2Verticale.Size = New System.Drawing.Size(68, 18)
        Me.Riga2Verticale.TabIndex = 258
        Me.Riga2Verticale.TabStop = False
        Me.Riga2Verticale.Text = "Verticale"
        Me.Riga2Verticale.UseVisualStyleBackColor = True
        '
        'Riga1Verticale
        '
        Me.Riga1Verticale.AutoSize = True
        Me.Riga1Verticale.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Riga1Verticale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Riga1Verticale.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga1Verticale.ForeColor = System.Drawing.Color.DimGray
        Me.Riga1Verticale.Location = New System.Drawing.Point(404, 146)
        Me.Riga1Verticale.Name = "Riga1Verticale"
        Me.Riga1Verticale.Size = New System.Drawing.Size(68, 18)
        Me.Riga1Verticale.TabIndex = 257
        Me.Riga1Verticale.TabStop = False
        Me.Riga1Verticale.Text = "Verticale"
        Me.Riga1Verticale.UseVisualStyleBackColor = True
        '
        'CodiceABarre
        '
        Me.CodiceABarre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceABarre.Location = New System.Drawing.Point(3, 46)
        Me.CodiceABarre.MaxLength = 255
        Me.CodiceABarre.Name = "CodiceABarre"
        Me.CodiceABarre.Size = New System.Drawing.Size(471, 21)
        Me.CodiceABarre.TabIndex = 252
        '
        'VisualizzaRiga5
        '
        Me.VisualizzaRiga5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaRiga5.Location = New System.Drawing.Point(5, 528)
        Me.VisualizzaRiga5.Name = "VisualizzaRiga5"
        Me.VisualizzaRiga5.Size = New System.Drawing.Size(13, 13)
        Me.VisualizzaRiga5.TabIndex = 249
        Me.VisualizzaRiga5.UseVisualStyleBackColor = True
        '
        'VisualizzaRiga4
        '
        Me.VisualizzaRiga4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaRiga4.Location = New System.Drawing.Point(5, 428)
        Me.VisualizzaRiga4.Name = "VisualizzaRiga4"
        Me.VisualizzaRiga4.Size = New System.Drawing.Size(13, 13)
        Me.VisualizzaRiga4.TabIndex = 248
        Me.VisualizzaRiga4.UseVisualStyleBackColor = True
        '
        'VisualizzaCodiceABarre
        '
        Me.VisualizzaCodiceABarre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaCodiceABarre.Location = New System.Drawing.Point(5, 30)
        Me.VisualizzaCodiceABarre.Name = "VisualizzaCodiceABarre"
        Me.VisualizzaCodiceABarre.Size = New System.Drawing.Size(13, 13)
        Me.VisualizzaCodiceABarre.TabIndex = 251
        Me.VisualizzaCodiceABarre.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Gray
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(3, 28)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(471, 17)
        Me.Label40.TabIndex = 250
        Me.Label40.Text = "     Codice a Barre / QR Code"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VisualizzaRiga3
        '
        Me.VisualizzaRiga3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaRiga3.Location = New System.Drawing.Point(5, 328)
        Me.VisualizzaRiga3.Name = "VisualizzaRiga3"
        Me.VisualizzaRiga3.Size = New System.Drawing.Size(13, 13)
        Me.VisualizzaRiga3.TabIndex = 247
        Me.VisualizzaRiga3.UseVisualStyleBackColor = True
        '
        'VisualizzaRiga2
        '
        Me.VisualizzaRiga2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaRiga2.Location = New System.Drawing.Point(5, 228)
        Me.VisualizzaRiga2.Name = "VisualizzaRiga2"
        Me.VisualizzaRiga2.Size = New System.Drawing.Size(13, 13)
        Me.VisualizzaRiga2.TabIndex = 246
        Me.VisualizzaRiga2.UseVisualStyleBackColor = True
        '
        'VisualizzaRiga1
        '
        Me.VisualizzaRiga1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaRiga1.Location = New System.Drawing.Point(5, 128)
        Me.VisualizzaRiga1.Name = "VisualizzaRiga1"
        Me.VisualizzaRiga1.Size = New System.Drawing.Size(13, 13)
        Me.VisualizzaRiga1.TabIndex = 245
        Me.VisualizzaRiga1.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Gray
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(3, 526)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(471, 17)
        Me.Label31.TabIndex = 243
        Me.Label31.Text = "     Riga 5"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Riga5
        '
        Me.Riga5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga5.Location = New System.Drawing.Point(3, 544)
        Me.Riga5.MaxLength = 50
        Me.Riga5.Name = "Riga5"
        Me.Riga5.Size = New System.Drawing.Size(369, 21)
        Me.Riga5.TabIndex = 241
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label32)
        Me.GroupBox12.Controls.Add(Me.ColoreRiga5)
        Me.GroupBox12.Controls.Add(Me.GrassettoRiga5)
        Me.GroupBox12.Controls.Add(Me.Label34)
        Me.GroupBox12.Controls.Add(Me.FontRiga5)
        Me.GroupBox12.Controls.Add(Me.DimensioneRiga5)
        Me.GroupBox12.Controls.Add(Me.CorsivoRiga5)
        Me.GroupBox12.Controls.Add(Me.Label36)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox12.Location = New System.Drawing.Point(3, 561)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(369, 61)
        Me.GroupBox12.TabIndex = 242
        Me.GroupBox12.TabStop = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.DimGray
        Me.Label32.Location = New System.Drawing.Point(292, 38)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(43, 14)
        Me.Label32.TabIndex = 224
        Me.Label32.Text = "Colore:"
        '
        'ColoreRiga5
        '
        Me.ColoreRiga5.BackColor = System.Drawing.Color.Black
        Me.ColoreRiga5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColoreRiga5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ColoreRiga5.Location = New System.Drawing.Point(335, 33)
        Me.ColoreRiga5.Name = "ColoreRiga5"
        Me.ColoreRiga5.Size = New System.Drawing.Size(30, 24)
        Me.ColoreRiga5.TabIndex = 223
        Me.ColoreRiga5.TabStop = False
        Me.ColoreRiga5.UseVisualStyleBackColor = False
        '
        'GrassettoRiga5
        '
        Me.GrassettoRiga5.AutoSize = True
        Me.GrassettoRiga5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GrassettoRiga5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GrassettoRiga5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrassettoRiga5.ForeColor = System.Drawing.Color.DimGray
        Me.GrassettoRiga5.Location = New System.Drawing.Point(136, 37)
        Me.GrassettoRiga5.Name = "GrassettoRiga5"
        Me.GrassettoRiga5.Size = New System.Drawing.Size(74, 18)
        Me.GrassettoRiga5.TabIndex = 219
        Me.GrassettoRiga5.TabStop = False
        Me.GrassettoRiga5.Text = "Grassetto"
        Me.GrassettoRiga5.UseVisualStyleBackColor = True
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(18, 13)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(55, 14)
        Me.Label34.TabIndex = 218
        Me.Label34.Text = "Carattere:"
        '
        'FontRiga5
        '
        Me.FontRiga5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FontRiga5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FontRiga5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontRiga5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontRiga5.FormattingEnabled = True
        Me.FontRiga5.Location = New System.Drawing.Point(73, 10)
        Me.FontRiga5.Name = "FontRiga5"
        Me.FontRiga5.Size = New System.Drawing.Size(292, 22)
        Me.FontRiga5.TabIndex = 215
        Me.FontRiga5.TabStop = False
        '
        'DimensioneRiga5
        '
        Me.DimensioneRiga5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DimensioneRiga5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DimensioneRiga5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DimensioneRiga5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DimensioneRiga5.FormattingEnabled = True
        Me.DimensioneRiga5.Items.AddRange(New Object() {"8", "9", "10", "12", "14", "16", "18", "20", "24", "28", "32", "36", "40", "48"})
        Me.DimensioneRiga5.Location = New System.Drawing.Point(73, 34)
        Me.DimensioneRiga5.Name = "DimensioneRiga5"
        Me.DimensioneRiga5.Size = New System.Drawing.Size(55, 22)
        Me.DimensioneRiga5.TabIndex = 214
        Me.DimensioneRiga5.TabStop = False
        '
        'CorsivoRiga5
        '
        Me.CorsivoRiga5.AutoSize = True
        Me.CorsivoRiga5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CorsivoRiga5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CorsivoRiga5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CorsivoRiga5.ForeColor = System.Drawing.Color.DimGray
        Me.CorsivoRiga5.Location = New System.Drawing.Point(214, 37)
        Me.CorsivoRiga5.Name = "CorsivoRiga5"
        Me.CorsivoRiga5.Size = New System.Drawing.Size(63, 18)
        Me.CorsivoRiga5.TabIndex = 216
        Me.CorsivoRiga5.TabStop = False
        Me.CorsivoRiga5.Text = "Corsivo"
        Me.CorsivoRiga5.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Location = New System.Drawing.Point(8, 38)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(65, 14)
        Me.Label36.TabIndex = 215
        Me.Label36.Text = "Dimensione:"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label37)
        Me.GroupBox14.Controls.Add(Me.Label38)
        Me.GroupBox14.Controls.Add(Me.YRiga5)
        Me.GroupBox14.Controls.Add(Me.XRiga5)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox14.Location = New System.Drawing.Point(374, 561)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(100, 61)
        Me.GroupBox14.TabIndex = 244
        Me.GroupBox14.TabStop = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.DimGray
        Me.Label37.Location = New System.Drawing.Point(33, 36)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(66, 14)
        Me.Label37.TabIndex = 220
        Me.Label37.Text = "Pos. Y (mm)"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.DimGray
        Me.Label38.Location = New System.Drawing.Point(33, 13)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(65, 14)
        Me.Label38.TabIndex = 219
        Me.Label38.Text = "Pos. X (mm)"
        '
        'YRiga5
        '
        Me.YRiga5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YRiga5.Location = New System.Drawing.Point(5, 33)
        Me.YRiga5.MaxLength = 3
        Me.YRiga5.Name = "YRiga5"
        Me.YRiga5.Size = New System.Drawing.Size(28, 21)
        Me.YRiga5.TabIndex = 3
        '
        'XRiga5
        '
        Me.XRiga5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XRiga5.Location = New System.Drawing.Point(5, 11)
        Me.XRiga5.MaxLength = 3
        Me.XRiga5.Name = "XRiga5"
        Me.XRiga5.Size = New System.Drawing.Size(28, 21)
        Me.XRiga5.TabIndex = 2
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(3, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(471, 16)
        Me.Label25.TabIndex = 240
        Me.Label25.Text = "Configurazione Etichetta"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Gray
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(3, 126)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(471, 17)
        Me.Label33.TabIndex = 217
        Me.Label33.Text = "     Riga 1"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gray
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(3, 426)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(471, 17)
        Me.Label9.TabIndex = 226
        Me.Label9.Text = "     Riga 4"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.SoloBarcode)
        Me.GroupBox19.Controls.Add(Me.Label48)
        Me.GroupBox19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox19.Location = New System.Drawing.Point(225, 63)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(147, 61)
        Me.GroupBox19.TabIndex = 256
        Me.GroupBox19.TabStop = False
        '
        'SoloBarcode
        '
        Me.SoloBarcode.AutoSize = True
        Me.SoloBarcode.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SoloBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloBarcode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloBarcode.ForeColor = System.Drawing.Color.DimGray
        Me.SoloBarcode.Location = New System.Drawing.Point(51, 27)
        Me.SoloBarcode.Name = "SoloBarcode"
        Me.SoloBarcode.Size = New System.Drawing.Size(91, 18)
        Me.SoloBarcode.TabIndex = 242
        Me.SoloBarcode.TabStop = False
        Me.SoloBarcode.Text = "Solo Barcode"
        Me.SoloBarcode.UseVisualStyleBackColor = True
        '
        'Label48
        '
        Me.Label48.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Gray
        Me.Label48.Location = New System.Drawing.Point(2, 8)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(143, 16)
        Me.Label48.TabIndex = 241
        Me.Label48.Text = "Opzioni"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Riga4
        '
        Me.Riga4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga4.Location = New System.Drawing.Point(3, 444)
        Me.Riga4.MaxLength = 50
        Me.Riga4.Name = "Riga4"
        Me.Riga4.Size = New System.Drawing.Size(369, 21)
        Me.Riga4.TabIndex = 224
        '
        'GroupBoxDimensioniBarcode
        '
        Me.GroupBoxDimensioniBarcode.Controls.Add(Me.AltezzaBarcode)
        Me.GroupBoxDimensioniBarcode.Controls.Add(Me.LarghezzaBarcode)
        Me.GroupBoxDimensioniBarcode.Controls.Add(Me.Label45)
        Me.GroupBoxDimensioniBarcode.Controls.Add(Me.Label46)
        Me.GroupBoxDimensioniBarcode.Enabled = False
        Me.GroupBoxDimensioniBarcode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDimensioniBarcode.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBoxDimensioniBarcode.Location = New System.Drawing.Point(88, 63)
        Me.GroupBoxDimensioniBarcode.Name = "GroupBoxDimensioniBarcode"
        Me.GroupBoxDimensioniBarcode.Size = New System.Drawing.Size(134, 61)
        Me.GroupBoxDimensioniBarcode.TabIndex = 255
        Me.GroupBoxDimensioniBarcode.TabStop = False
        '
        'AltezzaBarcode
        '
        Me.AltezzaBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AltezzaBarcode.Location = New System.Drawing.Point(72, 31)
        Me.AltezzaBarcode.MaxLength = 3
        Me.AltezzaBarcode.Name = "AltezzaBarcode"
        Me.AltezzaBarcode.Size = New System.Drawing.Size(37, 21)
        Me.AltezzaBarcode.TabIndex = 245
        Me.AltezzaBarcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LarghezzaBarcode
        '
        Me.LarghezzaBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LarghezzaBarcode.Location = New System.Drawing.Point(16, 31)
        Me.LarghezzaBarcode.MaxLength = 3
        Me.LarghezzaBarcode.Name = "LarghezzaBarcode"
        Me.LarghezzaBarcode.Size = New System.Drawing.Size(37, 21)
        Me.LarghezzaBarcode.TabIndex = 244
        Me.LarghezzaBarcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.DimGray
        Me.Label45.Location = New System.Drawing.Point(3, 35)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(129, 14)
        Me.Label45.TabIndex = 246
        Me.Label45.Text = "L                H               mm"
        '
        'Label46
        '
        Me.Label46.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Gray
        Me.Label46.Location = New System.Drawing.Point(2, 8)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(130, 16)
        Me.Label46.TabIndex = 241
        Me.Label46.Text = "Dimensioni"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.ColoreRiga4)
        Me.GroupBox3.Controls.Add(Me.GrassettoRiga4)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.FontRiga4)
        Me.GroupBox3.Controls.Add(Me.DimensioneRiga4)
        Me.GroupBox3.Controls.Add(Me.CorsivoRiga4)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox3.Location = New System.Drawing.Point(3, 461)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(369, 61)
        Me.GroupBox3.TabIndex = 225
        Me.GroupBox3.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(292, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 14)
        Me.Label10.TabIndex = 224
        Me.Label10.Text = "Colore:"
        '
        'ColoreRiga4
        '
        Me.ColoreRiga4.BackColor = System.Drawing.Color.Black
        Me.ColoreRiga4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColoreRiga4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ColoreRiga4.Location = New System.Drawing.Point(335, 33)
        Me.ColoreRiga4.Name = "ColoreRiga4"
        Me.ColoreRiga4.Size = New System.Drawing.Size(30, 24)
        Me.ColoreRiga4.TabIndex = 223
        Me.ColoreRiga4.TabStop = False
        Me.ColoreRiga4.UseVisualStyleBackColor = False
        '
        'GrassettoRiga4
        '
        Me.GrassettoRiga4.AutoSize = True
        Me.GrassettoRiga4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GrassettoRiga4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GrassettoRiga4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrassettoRiga4.ForeColor = System.Drawing.Color.DimGray
        Me.GrassettoRiga4.Location = New System.Drawing.Point(136, 37)
        Me.GrassettoRiga4.Name = "GrassettoRiga4"
        Me.GrassettoRiga4.Size = New System.Drawing.Size(74, 18)
        Me.GrassettoRiga4.TabIndex = 219
        Me.GrassettoRiga4.TabStop = False
        Me.GrassettoRiga4.Text = "Grassetto"
        Me.GrassettoRiga4.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(18, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 14)
        Me.Label11.TabIndex = 218
        Me.Label11.Text = "Carattere:"
        '
        'FontRiga4
        '
        Me.FontRiga4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FontRiga4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FontRiga4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontRiga4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontRiga4.FormattingEnabled = True
        Me.FontRiga4.Location = New System.Drawing.Point(73, 10)
        Me.FontRiga4.Name = "FontRiga4"
        Me.FontRiga4.Size = New System.Drawing.Size(292, 22)
        Me.FontRiga4.TabIndex = 215
        Me.FontRiga4.TabStop = False
        '
        'DimensioneRiga4
        '
        Me.DimensioneRiga4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DimensioneRiga4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DimensioneRiga4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DimensioneRiga4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DimensioneRiga4.FormattingEnabled = True
        Me.DimensioneRiga4.Items.AddRange(New Object() {"8", "9", "10", "12", "14", "16", "18", "20", "24", "28", "32", "36", "40", "48"})
        Me.DimensioneRiga4.Location = New System.Drawing.Point(73, 34)
        Me.DimensioneRiga4.Name = "DimensioneRiga4"
        Me.DimensioneRiga4.Size = New System.Drawing.Size(55, 22)
        Me.DimensioneRiga4.TabIndex = 214
        Me.DimensioneRiga4.TabStop = False
        '
        'CorsivoRiga4
        '
        Me.CorsivoRiga4.AutoSize = True
        Me.CorsivoRiga4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CorsivoRiga4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CorsivoRiga4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CorsivoRiga4.ForeColor = System.Drawing.Color.DimGray
        Me.CorsivoRiga4.Location = New System.Drawing.Point(214, 37)
        Me.CorsivoRiga4.Name = "CorsivoRiga4"
        Me.CorsivoRiga4.Size = New System.Drawing.Size(63, 18)
        Me.CorsivoRiga4.TabIndex = 216
        Me.CorsivoRiga4.TabStop = False
        Me.CorsivoRiga4.Text = "Corsivo"
        Me.CorsivoRiga4.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(8, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 14)
        Me.Label12.TabIndex = 215
        Me.Label12.Text = "Dimensione:"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.TipoQRCode)
        Me.GroupBox16.Controls.Add(Me.Label43)
        Me.GroupBox16.Controls.Add(Me.TipoBarcode)
        Me.GroupBox16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox16.Location = New System.Drawing.Point(3, 63)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(82, 61)
        Me.GroupBox16.TabIndex = 254
        Me.GroupBox16.TabStop = False
        '
        'TipoQRCode
        '
        Me.TipoQRCode.AutoSize = True
        Me.TipoQRCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoQRCode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoQRCode.Location = New System.Drawing.Point(8, 41)
        Me.TipoQRCode.Name = "TipoQRCode"
        Me.TipoQRCode.Size = New System.Drawing.Size(68, 18)
        Me.TipoQRCode.TabIndex = 0
        Me.TipoQRCode.Text = "QR Code"
        Me.TipoQRCode.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Gray
        Me.Label43.Location = New System.Drawing.Point(2, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(78, 16)
        Me.Label43.TabIndex = 241
        Me.Label43.Text = "Tipo"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TipoBarcode
        '
        Me.TipoBarcode.AutoSize = True
        Me.TipoBarcode.Checked = True
        Me.TipoBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoBarcode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoBarcode.Location = New System.Drawing.Point(8, 26)
        Me.TipoBarcode.Name = "TipoBarcode"
        Me.TipoBarcode.Size = New System.Drawing.Size(66, 18)
        Me.TipoBarcode.TabIndex = 1
        Me.TipoBarcode.TabStop = True
        Me.TipoBarcode.Text = "Barcode"
        Me.TipoBarcode.UseVisualStyleBackColor = True
        '
        'Riga1
        '
        Me.Riga1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga1.Location = New System.Drawing.Point(3, 144)
        Me.Riga1.MaxLength = 50
        Me.Riga1.Name = "Riga1"
        Me.Riga1.Size = New System.Drawing.Size(369, 21)
        Me.Riga1.TabIndex = 1
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label41)
        Me.GroupBox15.Controls.Add(Me.Label42)
        Me.GroupBox15.Controls.Add(Me.YBarcode)
        Me.GroupBox15.Controls.Add(Me.XBarcode)
        Me.GroupBox15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox15.Location = New System.Drawing.Point(374, 63)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(100, 61)
        Me.GroupBox15.TabIndex = 253
        Me.GroupBox15.TabStop = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.DimGray
        Me.Label41.Location = New System.Drawing.Point(33, 36)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(66, 14)
        Me.Label41.TabIndex = 220
        Me.Label41.Text = "Pos. Y (mm)"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.DimGray
        Me.Label42.Location = New System.Drawing.Point(33, 13)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(65, 14)
        Me.Label42.TabIndex = 219
        Me.Label42.Text = "Pos. X (mm)"
        '
        'YBarcode
        '
        Me.YBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YBarcode.Location = New System.Drawing.Point(5, 33)
        Me.YBarcode.MaxLength = 3
        Me.YBarcode.Name = "YBarcode"
        Me.YBarcode.Size = New System.Drawing.Size(28, 21)
        Me.YBarcode.TabIndex = 3
        '
        'XBarcode
        '
        Me.XBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XBarcode.Location = New System.Drawing.Point(5, 11)
        Me.XBarcode.MaxLength = 3
        Me.XBarcode.Name = "XBarcode"
        Me.XBarcode.Size = New System.Drawing.Size(28, 21)
        Me.XBarcode.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(3, 326)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(471, 17)
        Me.Label5.TabIndex = 223
        Me.Label5.Text = "     Riga 3"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Riga3
        '
        Me.Riga3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga3.Location = New System.Drawing.Point(3, 344)
        Me.Riga3.MaxLength = 50
        Me.Riga3.Name = "Riga3"
        Me.Riga3.Size = New System.Drawing.Size(369, 21)
        Me.Riga3.TabIndex = 221
        '
        'Riga2
        '
        Me.Riga2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga2.Location = New System.Drawing.Point(3, 244)
        Me.Riga2.MaxLength = 50
        Me.Riga2.Name = "Riga2"
        Me.Riga2.Size = New System.Drawing.Size(369, 21)
        Me.Riga2.TabIndex = 218
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ColoreRiga3)
        Me.GroupBox2.Controls.Add(Me.GrassettoRiga3)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.FontRiga3)
        Me.GroupBox2.Controls.Add(Me.DimensioneRiga3)
        Me.GroupBox2.Controls.Add(Me.CorsivoRiga3)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Location = New System.Drawing.Point(3, 361)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(369, 61)
        Me.GroupBox2.TabIndex = 222
        Me.GroupBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(292, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 14)
        Me.Label6.TabIndex = 224
        Me.Label6.Text = "Colore:"
        '
        'ColoreRiga3
        '
        Me.ColoreRiga3.BackColor = System.Drawing.Color.Black
        Me.ColoreRiga3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColoreRiga3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ColoreRiga3.Location = New System.Drawing.Point(335, 33)
        Me.ColoreRiga3.Name = "ColoreRiga3"
        Me.ColoreRiga3.Size = New System.Drawing.Size(30, 24)
        Me.ColoreRiga3.TabIndex = 223
        Me.ColoreRiga3.TabStop = False
        Me.ColoreRiga3.UseVisualStyleBackColor = False
        '
        'GrassettoRiga3
        '
        Me.GrassettoRiga3.AutoSize = True
        Me.GrassettoRiga3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GrassettoRiga3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GrassettoRiga3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrassettoRiga3.ForeColor = System.Drawing.Color.DimGray
        Me.GrassettoRiga3.Location = New System.Drawing.Point(136, 37)
        Me.GrassettoRiga3.Name = "GrassettoRiga3"
        Me.GrassettoRiga3.Size = New System.Drawing.Size(74, 18)
        Me.GrassettoRiga3.TabIndex = 219
        Me.GrassettoRiga3.TabStop = False
        Me.GrassettoRiga3.Text = "Grassetto"
        Me.GrassettoRiga3.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(18, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 14)
        Me.Label7.TabIndex = 218
        Me.Label7.Text = "Carattere:"
        '
        'FontRiga3
        '
        Me.FontRiga3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FontRiga3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FontRiga3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontRiga3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontRiga3.FormattingEnabled = True
        Me.FontRiga3.Location = New System.Drawing.Point(73, 10)
        Me.FontRiga3.Name = "FontRiga3"
        Me.FontRiga3.Size = New System.Drawing.Size(292, 22)
        Me.FontRiga3.TabIndex = 215
        Me.FontRiga3.TabStop = False
        '
        'DimensioneRiga3
        '
        Me.DimensioneRiga3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DimensioneRiga3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DimensioneRiga3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DimensioneRiga3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DimensioneRiga3.FormattingEnabled = True
        Me.DimensioneRiga3.Items.AddRange(New Object() {"8", "9", "10", "12", "14", "16", "18", "20", "24", "28", "32", "36", "40", "48"})
        Me.DimensioneRiga3.Location = New System.Drawing.Point(73, 34)
        Me.DimensioneRiga3.Name = "DimensioneRiga3"
        Me.DimensioneRiga3.Size = New System.Drawing.Size(55, 22)
        Me.DimensioneRiga3.TabIndex = 214
        Me.DimensioneRiga3.TabStop = False
        '
        'CorsivoRiga3
        '
        Me.CorsivoRiga3.AutoSize = True
        Me.CorsivoRiga3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CorsivoRiga3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CorsivoRiga3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CorsivoRiga3.ForeColor = System.Drawing.Color.DimGray
        Me.CorsivoRiga3.Location = New System.Drawing.Point(214, 37)
        Me.CorsivoRiga3.Name = "CorsivoRiga3"
        Me.CorsivoRiga3.Size = New System.Drawing.Size(63, 18)
        Me.CorsivoRiga3.TabIndex = 216
        Me.CorsivoRiga3.TabStop = False
        Me.CorsivoRiga3.Text = "Corsivo"
        Me.CorsivoRiga3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(8, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 14)
        Me.Label8.TabIndex = 215
        Me.Label8.Text = "Dimensione:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gray
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 226)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(471, 17)
        Me.Label1.TabIndex = 220
        Me.Label1.Text = "     Riga 2"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.Controls.Add(Me.YRiga2)
        Me.GroupBox7.Controls.Add(Me.XRiga2)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox7.Location = New System.Drawing.Point(374, 261)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(100, 61)
        Me.GroupBox7.TabIndex = 233
        Me.GroupBox7.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(33, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 14)
        Me.Label16.TabIndex = 220
        Me.Label16.Text = "Pos. Y (mm)"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(33, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 14)
        Me.Label17.TabIndex = 219
        Me.Label17.Text = "Pos. X (mm)"
        '
        'YRiga2
        '
        Me.YRiga2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YRiga2.Location = New System.Drawing.Point(5, 33)
        Me.YRiga2.MaxLength = 3
        Me.YRiga2.Name = "YRiga2"
        Me.YRiga2.Size = New System.Drawing.Size(28, 21)
        Me.YRiga2.TabIndex = 3
        '
        'XRiga2
        '
        Me.XRiga2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XRiga2.Location = New System.Drawing.Point(5, 11)
        Me.XRiga2.MaxLength = 3
        Me.XRiga2.Name = "XRiga2"
        Me.XRiga2.Size = New System.Drawing.Size(28, 21)
        Me.XRiga2.TabIndex = 2
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.YRiga3)
        Me.GroupBox8.Controls.Add(Me.XRiga3)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox8.Location = New System.Drawing.Point(374, 361)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(100, 61)
        Me.GroupBox8.TabIndex = 234
        Me.GroupBox8.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.DimGray
        Me.Label18.Location = New System.Drawing.Point(33, 36)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 14)
        Me.Label18.TabIndex = 220
        Me.Label18.Text = "Pos. Y (mm)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(33, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, 14)
        Me.Label19.TabIndex = 219
        Me.Label19.Text = "Pos. X (mm)"
        '
        'YRiga3
        '
        Me.YRiga3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YRiga3.Location = New System.Drawing.Point(5, 33)
        Me.YRiga3.MaxLength = 3
        Me.YRiga3.Name = "YRiga3"
        Me.YRiga3.Size = New System.Drawing.Size(28, 21)
        Me.YRiga3.TabIndex = 3
        '
        'XRiga3
        '
        Me.XRiga3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XRiga3.Location = New System.Drawing.Point(5, 11)
        Me.XRiga3.MaxLength = 3
        Me.XRiga3.Name = "XRiga3"
        Me.XRiga3.Size = New System.Drawing.Size(28, 21)
        Me.XRiga3.TabIndex = 2
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label20)
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Controls.Add(Me.YRiga4)
        Me.GroupBox9.Controls.Add(Me.XRiga4)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox9.Location = New System.Drawing.Point(374, 461)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(100, 61)
        Me.GroupBox9.TabIndex = 235
        Me.GroupBox9.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(33, 36)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(66, 14)
        Me.Label20.TabIndex = 220
        Me.Label20.Text = "Pos. Y (mm)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(33, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 14)
        Me.Label21.TabIndex = 219
        Me.Label21.Text = "Pos. X (mm)"
        '
        'YRiga4
        '
        Me.YRiga4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YRiga4.Location = New System.Drawing.Point(5, 33)
        Me.YRiga4.MaxLength = 3
        Me.YRiga4.Name = "YRiga4"
        Me.YRiga4.Size = New System.Drawing.Size(28, 21)
        Me.YRiga4.TabIndex = 3
        '
        'XRiga4
        '
        Me.XRiga4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XRiga4.Location = New System.Drawing.Point(5, 11)
        Me.XRiga4.MaxLength = 3
        Me.XRiga4.Name = "XRiga4"
        Me.XRiga4.Size = New System.Drawing.Size(28, 21)
        Me.XRiga4.TabIndex = 2
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label14)
        Me.GroupBox6.Controls.Add(Me.YRiga1)
        Me.GroupBox6.Controls.Add(Me.XRiga1)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox6.Location = New System.Drawing.Point(374, 161)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(100, 61)
        Me.GroupBox6.TabIndex = 232
        Me.GroupBox6.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(33, 36)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, 14)
        Me.Label15.TabIndex = 220
        Me.Label15.Text = "Pos. Y (mm)"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(33, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 14)
        Me.Label14.TabIndex = 219
        Me.Label14.Text = "Pos. X (mm)"
        '
        'YRiga1
        '
        Me.YRiga1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YRiga1.Location = New System.Drawing.Point(5, 33)
        Me.YRiga1.MaxLength = 3
        Me.YRiga1.Name = "YRiga1"
        Me.YRiga1.Size = New System.Drawing.Size(28, 21)
        Me.YRiga1.TabIndex = 3
        '
        'XRiga1
        '
        Me.XRiga1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XRiga1.Location = New System.Drawing.Point(5, 11)
        Me.XRiga1.MaxLength = 3
        Me.XRiga1.Name = "XRiga1"
        Me.XRiga1.Size = New System.Drawing.Size(28, 21)
        Me.XRiga1.TabIndex = 2
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label29)
        Me.GroupBox18.Controls.Add(Me.ColoreRiga1)
        Me.GroupBox18.Controls.Add(Me.GrassettoRiga1)
        Me.GroupBox18.Controls.Add(Me.Label35)
        Me.GroupBox18.Controls.Add(Me.FontRiga1)
        Me.GroupBox18.Controls.Add(Me.DimensioneRiga1)
        Me.GroupBox18.Controls.Add(Me.CorsivoRiga1)
        Me.GroupBox18.Controls.Add(Me.Label28)
        Me.GroupBox18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox18.Location = New System.Drawing.Point(3, 161)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(369, 61)
        Me.GroupBox18.TabIndex = 216
        Me.GroupBox18.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.DimGray
        Me.Label29.Location = New System.Drawing.Point(292, 38)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(43, 14)
        Me.Label29.TabIndex = 224
        Me.Label29.Text = "Colore:"
        '
        'ColoreRiga1
        '
        Me.ColoreRiga1.BackColor = System.Drawing.Color.Black
        Me.ColoreRiga1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColoreRiga1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ColoreRiga1.Location = New System.Drawing.Point(335, 33)
        Me.ColoreRiga1.Name = "ColoreRiga1"
        Me.ColoreRiga1.Size = New System.Drawing.Size(30, 24)
        Me.ColoreRiga1.TabIndex = 223
        Me.ColoreRiga1.TabStop = False
        Me.ColoreRiga1.UseVisualStyleBackColor = False
        '
        'GrassettoRiga1
        '
        Me.GrassettoRiga1.AutoSize = True
        Me.GrassettoRiga1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GrassettoRiga1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GrassettoRiga1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrassettoRiga1.ForeColor = System.Drawing.Color.DimGray
        Me.GrassettoRiga1.Location = New System.Drawing.Point(136, 37)
        Me.GrassettoRiga1.Name = "GrassettoRiga1"
        Me.GrassettoRiga1.Size = New System.Drawing.Size(74, 18)
        Me.GrassettoRiga1.TabIndex = 219
        Me.GrassettoRiga1.TabStop = False
        Me.GrassettoRiga1.Text = "Grassetto"
        Me.GrassettoRiga1.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(18, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(55, 14)
        Me.Label35.TabIndex = 218
        Me.Label35.Text = "Carattere:"
        '
        'FontRiga1
        '
        Me.FontRiga1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FontRiga1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FontRiga1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontRiga1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontRiga1.FormattingEnabled = True
        Me.FontRiga1.Location = New System.Drawing.Point(73, 10)
        Me.FontRiga1.Name = "FontRiga1"
        Me.FontRiga1.Size = New System.Drawing.Size(292, 22)
        Me.FontRiga1.TabIndex = 215
        Me.FontRiga1.TabStop = False
        '
        'DimensioneRiga1
        '
        Me.DimensioneRiga1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DimensioneRiga1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DimensioneRiga1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DimensioneRiga1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DimensioneRiga1.FormattingEnabled = True
        Me.DimensioneRiga1.Items.AddRange(New Object() {"8", "9", "10", "12", "14", "16", "18", "20", "24", "28", "32", "36", "40", "48"})
        Me.DimensioneRiga1.Location = New System.Drawing.Point(73, 34)
        Me.DimensioneRiga1.Name = "DimensioneRiga1"
        Me.DimensioneRiga1.Size = New System.Drawing.Size(55, 22)
        Me.DimensioneRiga1.TabIndex = 214
        Me.DimensioneRiga1.TabStop = False
        '
        'CorsivoRiga1
        '
        Me.CorsivoRiga1.AutoSize = True
        Me.CorsivoRiga1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CorsivoRiga1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CorsivoRiga1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CorsivoRiga1.ForeColor = System.Drawing.Color.DimGray
        Me.CorsivoRiga1.Location = New System.Drawing.Point(214, 37)
        Me.CorsivoRiga1.Name = "CorsivoRiga1"
        Me.CorsivoRiga1.Size = New System.Drawing.Size(63, 18)
        Me.CorsivoRiga1.TabIndex = 216
        Me.CorsivoRiga1.TabStop = False
        Me.CorsivoRiga1.Text = "Corsivo"
        Me.CorsivoRiga1.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(8, 38)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 14)
        Me.Label28.TabIndex = 215
        Me.Label28.Text = "Dimensione:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ColoreRiga2)
        Me.GroupBox1.Controls.Add(Me.GrassettoRiga2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.FontRiga2)
        Me.GroupBox1.Controls.Add(Me.DimensioneRiga2)
        Me.GroupBox1.Controls.Add(Me.CorsivoRiga2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox1.Location = New System.Drawing.Point(3, 261)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(369, 61)
        Me.GroupBox1.TabIndex = 219
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(292, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 14)
        Me.Label2.TabIndex = 224
        Me.Label2.Text = "Colore:"
        '
        'ColoreRiga2
        '
        Me.ColoreRiga2.BackColor = System.Drawing.Color.Black
        Me.ColoreRiga2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColoreRiga2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ColoreRiga2.Location = New System.Drawing.Point(335, 33)
        Me.ColoreRiga2.Name = "ColoreRiga2"
        Me.ColoreRiga2.Size = New System.Drawing.Size(30, 24)
        Me.ColoreRiga2.TabIndex = 223
        Me.ColoreRiga2.TabStop = False
        Me.ColoreRiga2.UseVisualStyleBackColor = False
        '
        'GrassettoRiga2
        '
        Me.GrassettoRiga2.AutoSize = True
        Me.GrassettoRiga2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GrassettoRiga2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GrassettoRiga2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrassettoRiga2.ForeColor = System.Drawing.Color.DimGray
        Me.GrassettoRiga2.Location = New System.Drawing.Point(136, 37)
        Me.GrassettoRiga2.Name = "GrassettoRiga2"
        Me.GrassettoRiga2.Size = New System.Drawing.Size(74, 18)
        Me.GrassettoRiga2.TabIndex = 219
        Me.GrassettoRiga2.TabStop = False
        Me.GrassettoRiga2.Text = "Grassetto"
        Me.GrassettoRiga2.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(18, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 14)
        Me.Label3.TabIndex = 218
        Me.Label3.Text = "Carattere:"
        '
        'FontRiga2
        '
        Me.FontRiga2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FontRiga2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FontRiga2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontRiga2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontRiga2.FormattingEnabled = True
        Me.FontRiga2.Location = New System.Drawing.Point(73, 10)
        Me.FontRiga2.Name = "FontRiga2"
        Me.FontRiga2.Size = New System.Drawing.Size(292, 22)
        Me.FontRiga2.TabIndex = 215
        Me.FontRiga2.TabStop = False
        '
        'DimensioneRiga2
        '
        Me.DimensioneRiga2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DimensioneRiga2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DimensioneRiga2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DimensioneRiga2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DimensioneRiga2.FormattingEnabled = True
        Me.DimensioneRiga2.Items.AddRange(New Object() {"8", "9", "10", "12", "14", "16", "18", "20", "24", "28", "32", "36", "40", "48"})
        Me.DimensioneRiga2.Location = New System.Drawing.Point(73, 34)
        Me.DimensioneRiga2.Name = "DimensioneRiga2"
        Me.DimensioneRiga2.Size = New System.Drawing.Size(55, 22)
        Me.DimensioneRiga2.TabIndex = 214
        Me.DimensioneRiga2.TabStop = False
        '
        'CorsivoRiga2
        '
        Me.CorsivoRiga2.AutoSize = True
        Me.CorsivoRiga2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CorsivoRiga2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CorsivoRiga2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CorsivoRiga2.ForeColor = System.Drawing.Color.DimGray
        Me.CorsivoRiga2.Location = New System.Drawing.Point(214, 37)
        Me.CorsivoRiga2.Name = "CorsivoRiga2"
        Me.CorsivoRiga2.Size = New System.Drawing.Size(63, 18)
        Me.CorsivoRiga2.TabIndex = 216
        Me.CorsivoRiga2.TabStop = False
        Me.CorsivoRiga2.Text = "Corsivo"
        Me.CorsivoRiga2.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(8, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 14)
        Me.Label4.TabIndex = 215
        Me.Label4.Text = "Dimensione:"
        '
        'NumeroEtichetteDaStampare
        '
        Me.NumeroEtichetteDaStampare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroEtichetteDaStampare.Location = New System.Drawing.Point(373, 40)
        Me.NumeroEtichetteDaStampare.MaxLength = 3
        Me.NumeroEtichetteDaStampare.Name = "NumeroEtichetteDaStampare"
        Me.NumeroEtichetteDaStampare.Size = New System.Drawing.Size(37, 21)
        Me.NumeroEtichetteDaStampare.TabIndex = 311
        Me.NumeroEtichetteDaStampare.Text = "1"
        Me.NumeroEtichetteDaStampare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumeroEtichetteDaStampare.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label22)
        Me.GroupBox10.Controls.Add(Me.Stampante)
        Me.GroupBox10.Location = New System.Drawing.Point(5, 55)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(516, 52)
        Me.GroupBox10.TabIndex = 307
        Me.GroupBox10.TabStop = False
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Gray
        Me.Label22.Location = New System.Drawing.Point(2, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(512, 16)
        Me.Label22.TabIndex = 240
        Me.Label22.Text = "Stampante"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Stampante
        '
        Me.Stampante.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Stampante.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Stampante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Stampante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stampante.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stampante.FormattingEnabled = True
        Me.Stampante.Location = New System.Drawing.Point(2, 25)
        Me.Stampante.Name = "Stampante"
        Me.Stampante.Size = New System.Drawing.Size(512, 23)
        Me.Stampante.TabIndex = 237
        Me.Stampante.TabStop = False
        '
        'GroupBoxNomeEtichetta
        '
        Me.GroupBoxNomeEtichetta.Controls.Add(Me.Indice)
        Me.GroupBoxNomeEtichetta.Controls.Add(Me.Label24)
        Me.GroupBoxNomeEtichetta.Controls.Add(Me.NomeEtichetta)
        Me.GroupBoxNomeEtichetta.Enabled = False
        Me.GroupBoxNomeEtichetta.Location = New System.Drawing.Point(5, 104)
        Me.GroupBoxNomeEtichetta.Name = "GroupBoxNomeEtichetta"
        Me.GroupBoxNomeEtichetta.Size = New System.Drawing.Size(516, 52)
        Me.GroupBoxNomeEtichetta.TabIndex = 309
        Me.GroupBoxNomeEtichetta.TabStop = False
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.FormattingEnabled = True
        Me.Indice.Location = New System.Drawing.Point(437, 9)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(48, 21)
        Me.Indice.TabIndex = 241
        Me.Indice.TabStop = False
        Me.Indice.Visible = False
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Location = New System.Drawing.Point(2, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(512, 16)
        Me.Label24.TabIndex = 240
        Me.Label24.Text = "Nome Etichetta"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NomeEtichetta
        '
        Me.NomeEtichetta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NomeEtichetta.BackColor = System.Drawing.Color.White
        Me.NomeEtichetta.Cursor = System.Windows.Forms.Cursors.Default
        Me.NomeEtichetta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeEtichetta.FormattingEnabled = True
        Me.NomeEtichetta.Location = New System.Drawing.Point(2, 26)
        Me.NomeEtichetta.Name = "NomeEtichetta"
        Me.NomeEtichetta.Size = New System.Drawing.Size(512, 23)
        Me.NomeEtichetta.TabIndex = 239
        Me.NomeEtichetta.TabStop = False
        '
        'GroupBoxFormatoCarta
        '
        Me.GroupBoxFormatoCarta.Controls.Add(Me.CodiceFormatoCarta)
        Me.GroupBoxFormatoCarta.Controls.Add(Me.Label23)
        Me.GroupBoxFormatoCarta.Controls.Add(Me.FormatoCarta)
        Me.GroupBoxFormatoCarta.Enabled = False
        Me.GroupBoxFormatoCarta.Location = New System.Drawing.Point(5, 153)
        Me.GroupBoxFormatoCarta.Name = "GroupBoxFormatoCarta"
        Me.GroupBoxFormatoCarta.Size = New System.Drawing.Size(400, 53)
        Me.GroupBoxFormatoCarta.TabIndex = 308
        Me.GroupBoxFormatoCarta.TabStop = False
        '
        'CodiceFormatoCarta
        '
        Me.CodiceFormatoCarta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceFormatoCarta.BackColor = System.Drawing.Color.White
        Me.CodiceFormatoCarta.Cursor = System.Windows.Forms.Cursors.Default
        Me.CodiceFormatoCarta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceFormatoCarta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFormatoCarta.FormattingEnabled = True
        Me.CodiceFormatoCarta.Location = New System.Drawing.Point(194, 14)
        Me.CodiceFormatoCarta.Name = "CodiceFormatoCarta"
        Me.CodiceFormatoCarta.Size = New System.Drawing.Size(79, 23)
        Me.CodiceFormatoCarta.TabIndex = 245
        Me.CodiceFormatoCarta.TabStop = False
        Me.CodiceFormatoCarta.Visible = False
        '
        'Label23
        '
        Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Location = New System.Drawing.Point(2, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(396, 17)
        Me.Label23.TabIndex = 240
        Me.Label23.Text = "Formato Carta"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormatoCarta
        '
        Me.FormatoCarta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormatoCarta.BackColor = System.Drawing.Color.White
        Me.FormatoCarta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormatoCarta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FormatoCarta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatoCarta.FormattingEnabled = True
        Me.FormatoCarta.Location = New System.Drawing.Point(2, 27)
        Me.FormatoCarta.Name = "FormatoCarta"
        Me.FormatoCarta.Size = New System.Drawing.Size(396, 23)
        Me.FormatoCarta.TabIndex = 236
        Me.FormatoCarta.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Verticale)
        Me.GroupBox5.Controls.Add(Me.Orizzontale)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox5.Location = New System.Drawing.Point(408, 153)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(113, 53)
        Me.GroupBox5.TabIndex = 303
        Me.GroupBox5.TabStop = False
        '
        'Verticale
        '
        Me.Verticale.AutoSize = True
        Me.Verticale.Checked = True
        Me.Verticale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Verticale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Verticale.Location = New System.Drawing.Point(9, 10)
        Me.Verticale.Name = "Verticale"
        Me.Verticale.Size = New System.Drawing.Size(75, 19)
        Me.Verticale.TabIndex = 1
        Me.Verticale.TabStop = True
        Me.Verticale.Text = "Verticale"
        Me.Verticale.UseVisualStyleBackColor = True
        '
        'Orizzontale
        '
        Me.Orizzontale.AutoSize = True
        Me.Orizzontale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Orizzontale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Orizzontale.Location = New System.Drawing.Point(9, 29)
        Me.Orizzontale.Name = "Orizzontale"
        Me.Orizzontale.Size = New System.Drawing.Size(89, 19)
        Me.Orizzontale.TabIndex = 0
        Me.Orizzontale.Text = "Orizzontale"
        Me.Orizzontale.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Panel1)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox4.Location = New System.Drawing.Point(5, 203)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(516, 477)
        Me.GroupBox4.TabIndex = 304
        Me.GroupBox4.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.AreaDiStampaWidth)
        Me.Panel1.Controls.Add(Me.AreaDiStampaHeight)
        Me.Panel1.Controls.Add(Me.AnteprimaBarcode)
        Me.Panel1.Controls.Add(Me.Anteprima)
        Me.Panel1.Controls.Add(Me.NumeroEtichetteDaStampare)
        Me.Panel1.Controls.Add(Me.GroupBox11)
        Me.Panel1.Location = New System.Drawing.Point(3, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(510, 444)
        Me.Panel1.TabIndex = 219
        '
        'AreaDiStampaWidth
        '
        Me.AreaDiStampaWidth.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AreaDiStampaWidth.BackColor = System.Drawing.Color.White
        Me.AreaDiStampaWidth.Cursor = System.Windows.Forms.Cursors.Default
        Me.AreaDiStampaWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AreaDiStampaWidth.Enabled = False
        Me.AreaDiStampaWidth.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AreaDiStampaWidth.FormattingEnabled = True
        Me.AreaDiStampaWidth.Location = New System.Drawing.Point(256, 113)
        Me.AreaDiStampaWidth.Name = "AreaDiStampaWidth"
        Me.AreaDiStampaWidth.Size = New System.Drawing.Size(117, 23)
        Me.AreaDiStampaWidth.TabIndex = 313
        Me.AreaDiStampaWidth.TabStop = False
        Me.AreaDiStampaWidth.Visible = False
        '
        'AreaDiStampaHeight
        '
        Me.AreaDiStampaHeight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AreaDiStampaHeight.BackColor = System.Drawing.Color.White
        Me.AreaDiStampaHeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.AreaDiStampaHeight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AreaDiStampaHeight.Enabled = False
        Me.AreaDiStampaHeight.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AreaDiStampaHeight.FormattingEnabled = True
        Me.AreaDiStampaHeight.Location = New System.Drawing.Point(256, 140)
        Me.AreaDiStampaHeight.Name = "AreaDiStampaHeight"
        Me.AreaDiStampaHeight.Size = New System.Drawing.Size(117, 23)
        Me.AreaDiStampaHeight.TabIndex = 312
        Me.AreaDiStampaHeight.TabStop = False
        Me.AreaDiStampaHeight.Visible = False
        '
        'AnteprimaBarcode
        '
        Me.AnteprimaBarcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AnteprimaBarcode.BackColor = System.Drawing.Color.White
        Me.AnteprimaBarcode.Location = New System.Drawing.Point(256, 358)
        Me.AnteprimaBarcode.Name = "AnteprimaBarcode"
        Me.AnteprimaBarcode.Size = New System.Drawing.Size(171, 67)
        Me.AnteprimaBarcode.TabIndex = 246
        Me.AnteprimaBarcode.TabStop = False
        Me.AnteprimaBarcode.Visible = False
        '
        'Anteprima
        '
        Me.Anteprima.BackColor = System.Drawing.Color.White
        Me.Anteprima.Location = New System.Drawing.Point(3, 3)
        Me.Anteprima.Name = "Anteprima"
        Me.Anteprima.Size = New System.Drawing.Size(247, 163)
        Me.Anteprima.TabIndex = 0
        Me.Anteprima.TabStop = False
        Me.Anteprima.Visible = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.AltezzaAnteprima)
        Me.GroupBox11.Controls.Add(Me.LarghezzaAnteprima)
        Me.GroupBox11.Controls.Add(Me.Label27)
        Me.GroupBox11.Controls.Add(Me.Label30)
        Me.GroupBox11.Location = New System.Drawing.Point(34, 349)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(140, 58)
        Me.GroupBox11.TabIndex = 245
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Visible = False
        '
        'AltezzaAnteprima
        '
        Me.AltezzaAnteprima.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AltezzaAnteprima.Location = New System.Drawing.Point(74, 29)
        Me.AltezzaAnteprima.MaxLength = 3
        Me.AltezzaAnteprima.Name = "AltezzaAnteprima"
        Me.AltezzaAnteprima.Size = New System.Drawing.Size(37, 21)
        Me.AltezzaAnteprima.TabIndex = 242
        Me.AltezzaAnteprima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LarghezzaAnteprima
        '
        Me.LarghezzaAnteprima.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LarghezzaAnteprima.Location = New System.Drawing.Point(18, 29)
        Me.LarghezzaAnteprima.MaxLength = 3
        Me.LarghezzaAnteprima.Name = "LarghezzaAnteprima"
        Me.LarghezzaAnteprima.Size = New System.Drawing.Size(37, 21)
        Me.LarghezzaAnteprima.TabIndex = 241
        Me.LarghezzaAnteprima.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Gray
        Me.Label27.Location = New System.Drawing.Point(3, 9)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(134, 16)
        Me.Label27.TabIndex = 240
        Me.Label27.Text = "Dimensioni anteprima"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DimGray
        Me.Label30.Location = New System.Drawing.Point(5, 33)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(129, 14)
        Me.Label30.TabIndex = 243
        Me.Label30.Text = "L                H               mm"
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.DarkGray
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(2, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(512, 20)
        Me.Label13.TabIndex = 218
        Me.Label13.Text = "« ANTEPRIMA »"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.FullOpen = True
        '
        'F_StampaEtichetteNEWConfigurazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 686)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBoxNomeEtichetta)
        Me.Controls.Add(Me.GroupBoxFormatoCarta)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.MenuStrip2)
        Me.MaximumSize = New System.Drawing.Size(1024, 725)
        Me.MinimumSize = New System.Drawing.Size(1024, 725)
        Me.Name = "F_StampaEtichetteNEWConfigurazione"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazione Etichette"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBoxDimensioniBarcode.ResumeLayout(False)
        Me.GroupBoxDimensioniBarcode.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBoxNomeEtichetta.ResumeLayout(False)
        Me.GroupBoxFormatoCarta.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.AnteprimaBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Anteprima, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
