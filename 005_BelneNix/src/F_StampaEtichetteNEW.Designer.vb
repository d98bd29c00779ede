Partial Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_StampaEtichetteNEW))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.InserisciTestoLiberoRiga5 = New System.Windows.Forms.Button()
        Me.InserisciTestoLiberoRiga4 = New System.Windows.Forms.Button()
        Me.InserisciTestoLiberoRiga3 = New System.Windows.Forms.Button()
        Me.InserisciTestoLiberoRiga2 = New System.Windows.Forms.Button()
        Me.InserisciTestoLiberoRiga1 = New System.Windows.Forms.Button()
        Me.CalcolaNumeroEtichette = New System.Windows.Forms.Label()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CancellaTutto = New System.Windows.Forms.Button()
        Me.TipoColonnaBarcode = New System.Windows.Forms.ComboBox()
        Me.TipoColonnaRiga5 = New System.Windows.Forms.ComboBox()
        Me.TipoColonnaRiga4 = New System.Windows.Forms.ComboBox()
        Me.TipoColonnaRiga3 = New System.Windows.Forms.ComboBox()
        Me.TipoColonnaRiga2 = New System.Windows.Forms.ComboBox()
        Me.TipoColonnaRiga1 = New System.Windows.Forms.ComboBox()
        Me.CreaATuttiGliArticoli = New System.Windows.Forms.Button()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaDati = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurazioneEtichette = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Stampante = New System.Windows.Forms.ComboBox()
        Me.GroupBoxNomeEtichetta = New System.Windows.Forms.GroupBox()
        Me.Indice = New System.Windows.Forms.ComboBox()
        Me.ApriConfigurazioneEtichette = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.NomeEtichetta = New System.Windows.Forms.ComboBox()
        Me.GrigliaEtichette = New BelneNix.DataGridViewEnterChangeCellAndNotRow()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBoxNomeEtichetta.SuspendLayout()
        CType(Me.GrigliaEtichette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.InserisciTestoLiberoRiga5)
        Me.GroupBox2.Controls.Add(Me.InserisciTestoLiberoRiga4)
        Me.GroupBox2.Controls.Add(Me.InserisciTestoLiberoRiga3)
        Me.GroupBox2.Controls.Add(Me.InserisciTestoLiberoRiga2)
        Me.GroupBox2.Controls.Add(Me.InserisciTestoLiberoRiga1)
        Me.GroupBox2.Controls.Add(Me.CalcolaNumeroEtichette)
        Me.GroupBox2.Controls.Add(Me.Griglia)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.CancellaTutto)
        Me.GroupBox2.Controls.Add(Me.TipoColonnaBarcode)
        Me.GroupBox2.Controls.Add(Me.TipoColonnaRiga5)
        Me.GroupBox2.Controls.Add(Me.TipoColonnaRiga4)
        Me.GroupBox2.Controls.Add(Me.TipoColonnaRiga3)
        Me.GroupBox2.Controls.Add(Me.TipoColonnaRiga2)
        Me.GroupBox2.Controls.Add(Me.TipoColonnaRiga1)
        Me.GroupBox2.Controls.Add(Me.CreaATuttiGliArticoli)
        Me.GroupBox2.Controls.Add(Me.GrigliaEtichette)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 102)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(998, 581)
        Me.GroupBox2.TabIndex = 279
        Me.GroupBox2.TabStop = False
        '
        'InserisciTestoLiberoRiga5
        '
        Me.InserisciTestoLiberoRiga5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciTestoLiberoRiga5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciTestoLiberoRiga5.Location = New System.Drawing.Point(640, 12)
        Me.InserisciTestoLiberoRiga5.Name = "InserisciTestoLiberoRiga5"
        Me.InserisciTestoLiberoRiga5.Size = New System.Drawing.Size(49, 19)
        Me.InserisciTestoLiberoRiga5.TabIndex = 301
        Me.InserisciTestoLiberoRiga5.TabStop = False
        Me.InserisciTestoLiberoRiga5.Text = "« ... »"
        Me.InserisciTestoLiberoRiga5.UseVisualStyleBackColor = True
        '
        'InserisciTestoLiberoRiga4
        '
        Me.InserisciTestoLiberoRiga4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciTestoLiberoRiga4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciTestoLiberoRiga4.Location = New System.Drawing.Point(503, 12)
        Me.InserisciTestoLiberoRiga4.Name = "InserisciTestoLiberoRiga4"
        Me.InserisciTestoLiberoRiga4.Size = New System.Drawing.Size(49, 19)
        Me.InserisciTestoLiberoRiga4.TabIndex = 300
        Me.InserisciTestoLiberoRiga4.TabStop = False
        Me.InserisciTestoLiberoRiga4.Text = "« ... »"
        Me.InserisciTestoLiberoRiga4.UseVisualStyleBackColor = True
        '
        'InserisciTestoLiberoRiga3
        '
        Me.InserisciTestoLiberoRiga3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciTestoLiberoRiga3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciTestoLiberoRiga3.Location = New System.Drawing.Point(366, 12)
        Me.InserisciTestoLiberoRiga3.Name = "InserisciTestoLiberoRiga3"
        Me.InserisciTestoLiberoRiga3.Size = New System.Drawing.Size(49, 19)
        Me.InserisciTestoLiberoRiga3.TabIndex = 299
        Me.InserisciTestoLiberoRiga3.TabStop = False
        Me.InserisciTestoLiberoRiga3.Text = "« ... »"
        Me.InserisciTestoLiberoRiga3.UseVisualStyleBackColor = True
        '
        'InserisciTestoLiberoRiga2
        '
        Me.InserisciTestoLiberoRiga2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciTestoLiberoRiga2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciTestoLiberoRiga2.Location = New System.Drawing.Point(229, 12)
        Me.InserisciTestoLiberoRiga2.Name = "InserisciTestoLiberoRiga2"
        Me.InserisciTestoLiberoRiga2.Size = New System.Drawing.Size(49, 19)
        Me.InserisciTestoLiberoRiga2.TabIndex = 298
        Me.InserisciTestoLiberoRiga2.TabStop = False
        Me.InserisciTestoLiberoRiga2.Text = "« ... »"
        Me.InserisciTestoLiberoRiga2.UseVisualStyleBackColor = True
        '
        'InserisciTestoLiberoRiga1
        '
        Me.InserisciTestoLiberoRiga1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciTestoLiberoRiga1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciTestoLiberoRiga1.Location = New System.Drawing.Point(92, 12)
        Me.InserisciTestoLiberoRiga1.Name = "InserisciTestoLiberoRiga1"
        Me.InserisciTestoLiberoRiga1.Size = New System.Drawing.Size(49, 19)
        Me.InserisciTestoLiberoRiga1.TabIndex = 297
        Me.InserisciTestoLiberoRiga1.TabStop = False
        Me.InserisciTestoLiberoRiga1.Text = "« ... »"
        Me.InserisciTestoLiberoRiga1.UseVisualStyleBackColor = True
        '
        'CalcolaNumeroEtichette
        '
        Me.CalcolaNumeroEtichette.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CalcolaNumeroEtichette.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalcolaNumeroEtichette.ForeColor = System.Drawing.Color.Gray
        Me.CalcolaNumeroEtichette.Location = New System.Drawing.Point(834, 13)
        Me.CalcolaNumeroEtichette.Name = "CalcolaNumeroEtichette"
        Me.CalcolaNumeroEtichette.Size = New System.Drawing.Size(158, 19)
        Me.CalcolaNumeroEtichette.TabIndex = 296
        Me.CalcolaNumeroEtichette.Text = "Calcola N° Etichette"
        Me.CalcolaNumeroEtichette.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.Gainsboro
        Me.Griglia.Location = New System.Drawing.Point(6, 395)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(986, 180)
        Me.Griglia.TabIndex = 295
        Me.Griglia.TabStop = False
        Me.Griglia.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Enabled = False
        Me.TextBox6.Location = New System.Drawing.Point(723, 11)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(107, 21)
        Me.TextBox6.TabIndex = 294
        Me.TextBox6.Text = "Barcode/QRCode"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox5
        '
        Me.TextBox5.Enabled = False
        Me.TextBox5.Location = New System.Drawing.Point(552, 11)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(138, 21)
        Me.TextBox5.TabIndex = 293
        Me.TextBox5.Text = "Riga5"
        '
        'TextBox4
        '
        Me.TextBox4.Enabled = False
        Me.TextBox4.Location = New System.Drawing.Point(415, 11)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(138, 21)
        Me.TextBox4.TabIndex = 292
        Me.TextBox4.Text = "Riga4"
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(278, 11)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(138, 21)
        Me.TextBox3.TabIndex = 291
        Me.TextBox3.Text = "Riga3"
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.Location = New System.Drawing.Point(141, 11)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(138, 21)
        Me.TextBox2.TabIndex = 290
        Me.TextBox2.Text = "Riga2"
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(4, 11)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(138, 21)
        Me.TextBox1.TabIndex = 289
        Me.TextBox1.Text = "Riga1"
        '
        'CancellaTutto
        '
        Me.CancellaTutto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaTutto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaTutto.Image = CType(resources.GetObject("CancellaTutto.Image"), System.Drawing.Image)
        Me.CancellaTutto.Location = New System.Drawing.Point(829, 32)
        Me.CancellaTutto.Name = "CancellaTutto"
        Me.CancellaTutto.Size = New System.Drawing.Size(26, 25)
        Me.CancellaTutto.TabIndex = 288
        Me.CancellaTutto.TabStop = False
        Me.CancellaTutto.UseVisualStyleBackColor = True
        '
        'TipoColonnaBarcode
        '
        Me.TipoColonnaBarcode.BackColor = System.Drawing.SystemColors.Menu
        Me.TipoColonnaBarcode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoColonnaBarcode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoColonnaBarcode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoColonnaBarcode.FormattingEnabled = True
        Me.TipoColonnaBarcode.Location = New System.Drawing.Point(722, 33)
        Me.TipoColonnaBarcode.Name = "TipoColonnaBarcode"
        Me.TipoColonnaBarcode.Size = New System.Drawing.Size(107, 23)
        Me.TipoColonnaBarcode.TabIndex = 287
        Me.TipoColonnaBarcode.TabStop = False
        '
        'TipoColonnaRiga5
        '
        Me.TipoColonnaRiga5.BackColor = System.Drawing.SystemColors.Menu
        Me.TipoColonnaRiga5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoColonnaRiga5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoColonnaRiga5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoColonnaRiga5.FormattingEnabled = True
        Me.TipoColonnaRiga5.Location = New System.Drawing.Point(552, 33)
        Me.TipoColonnaRiga5.Name = "TipoColonnaRiga5"
        Me.TipoColonnaRiga5.Size = New System.Drawing.Size(137, 23)
        Me.TipoColonnaRiga5.TabIndex = 286
        Me.TipoColonnaRiga5.TabStop = False
        '
        'TipoColonnaRiga4
        '
        Me.TipoColonnaRiga4.BackColor = System.Drawing.SystemColors.Menu
        Me.TipoColonnaRiga4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoColonnaRiga4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoColonnaRiga4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoColonnaRiga4.FormattingEnabled = True
        Me.TipoColonnaRiga4.Location = New System.Drawing.Point(415, 33)
        Me.TipoColonnaRiga4.Name = "TipoColonnaRiga4"
        Me.TipoColonnaRiga4.Size = New System.Drawing.Size(137, 23)
        Me.TipoColonnaRiga4.TabIndex = 285
        Me.TipoColonnaRiga4.TabStop = False
        '
        'TipoColonnaRiga3
        '
        Me.TipoColonnaRiga3.BackColor = System.Drawing.SystemColors.Menu
        Me.TipoColonnaRiga3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoColonnaRiga3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoColonnaRiga3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoColonnaRiga3.FormattingEnabled = True
        Me.TipoColonnaRiga3.Location = New System.Drawing.Point(278, 33)
        Me.TipoColonnaRiga3.Name = "TipoColonnaRiga3"
        Me.TipoColonnaRiga3.Size = New System.Drawing.Size(137, 23)
        Me.TipoColonnaRiga3.TabIndex = 284
        Me.TipoColonnaRiga3.TabStop = False
        '
        'TipoColonnaRiga2
        '
        Me.TipoColonnaRiga2.BackColor = System.Drawing.SystemColors.Menu
        Me.TipoColonnaRiga2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoColonnaRiga2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoColonnaRiga2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoColonnaRiga2.FormattingEnabled = True
        Me.TipoColonnaRiga2.Location = New System.Drawing.Point(141, 33)
        Me.TipoColonnaRiga2.Name = "TipoColonnaRiga2"
        Me.TipoColonnaRiga2.Size = New System.Drawing.Size(137, 23)
        Me.TipoColonnaRiga2.TabIndex = 283
        Me.TipoColonnaRiga2.TabStop = False
        '
        'TipoColonnaRiga1
        '
        Me.TipoColonnaRiga1.BackColor = System.Drawing.SystemColors.Menu
        Me.TipoColonnaRiga1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoColonnaRiga1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoColonnaRiga1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoColonnaRiga1.FormattingEnabled = True
        Me.TipoColonnaRiga1.Location = New System.Drawing.Point(4, 33)
        Me.TipoColonnaRiga1.Name = "TipoColonnaRiga1"
        Me.TipoColonnaRiga1.Size = New System.Drawing.Size(137, 23)
        Me.TipoColonnaRiga1.TabIndex = 282
        Me.TipoColonnaRiga1.TabStop = False
        '
        'CreaATuttiGliArticoli
        '
        Me.CreaATuttiGliArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaATuttiGliArticoli.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaATuttiGliArticoli.Location = New System.Drawing.Point(854, 32)
        Me.CreaATuttiGliArticoli.Name = "CreaATuttiGliArticoli"
        Me.CreaATuttiGliArticoli.Size = New System.Drawing.Size(118, 25)
        Me.CreaATuttiGliArticoli.TabIndex = 281
        Me.CreaATuttiGliArticoli.TabStop = False
        Me.CreaATuttiGliArticoli.UseVisualStyleBackColor = True
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(472, 12)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 147
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.ImportaDati, Me.Stampa, Me.ConfigurazioneEtichette})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1008, 50)
        Me.MenuStrip2.TabIndex = 286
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
        'ImportaDati
        '
        Me.ImportaDati.AutoSize = False
        Me.ImportaDati.Enabled = False
        Me.ImportaDati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportaDati.ForeColor = System.Drawing.Color.Black
        Me.ImportaDati.Image = CType(resources.GetObject("ImportaDati.Image"), System.Drawing.Image)
        Me.ImportaDati.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImportaDati.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImportaDati.Name = "ImportaDati"
        Me.ImportaDati.Size = New System.Drawing.Size(140, 50)
        Me.ImportaDati.Text = "Importa Dati ..."
        Me.ImportaDati.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ImportaDati.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Stampa
        '
        Me.Stampa.AutoSize = False
        Me.Stampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        'ConfigurazioneEtichette
        '
        Me.ConfigurazioneEtichette.AutoSize = False
        Me.ConfigurazioneEtichette.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfigurazioneEtichette.ForeColor = System.Drawing.Color.Black
        Me.ConfigurazioneEtichette.Image = CType(resources.GetObject("ConfigurazioneEtichette.Image"), System.Drawing.Image)
        Me.ConfigurazioneEtichette.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ConfigurazioneEtichette.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ConfigurazioneEtichette.Name = "ConfigurazioneEtichette"
        Me.ConfigurazioneEtichette.Size = New System.Drawing.Size(90, 50)
        Me.ConfigurazioneEtichette.Text = "Configura"
        Me.ConfigurazioneEtichette.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ConfigurazioneEtichette.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1010, 6)
        Me.ProgressBarMenu.TabIndex = 297
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(581, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(363, 43)
        Me.LabelMenuTitolo.TabIndex = 298
        Me.LabelMenuTitolo.Text = "» stampa etichette ..."
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label22)
        Me.GroupBox10.Controls.Add(Me.Stampante)
        Me.GroupBox10.Location = New System.Drawing.Point(5, 55)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(477, 51)
        Me.GroupBox10.TabIndex = 299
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
        Me.Label22.Size = New System.Drawing.Size(473, 16)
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
        Me.Stampante.Size = New System.Drawing.Size(473, 23)
        Me.Stampante.TabIndex = 237
        Me.Stampante.TabStop = False
        '
        'GroupBoxNomeEtichetta
        '
        Me.GroupBoxNomeEtichetta.Controls.Add(Me.Indice)
        Me.GroupBoxNomeEtichetta.Controls.Add(Me.ApriConfigurazioneEtichette)
        Me.GroupBoxNomeEtichetta.Controls.Add(Me.Label24)
        Me.GroupBoxNomeEtichetta.Controls.Add(Me.NomeEtichetta)
        Me.GroupBoxNomeEtichetta.Enabled = False
        Me.GroupBoxNomeEtichetta.Location = New System.Drawing.Point(486, 55)
        Me.GroupBoxNomeEtichetta.Name = "GroupBoxNomeEtichetta"
        Me.GroupBoxNomeEtichetta.Size = New System.Drawing.Size(517, 51)
        Me.GroupBoxNomeEtichetta.TabIndex = 300
        Me.GroupBoxNomeEtichetta.TabStop = False
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.FormattingEnabled = True
        Me.Indice.Location = New System.Drawing.Point(234, 17)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(48, 21)
        Me.Indice.TabIndex = 284
        Me.Indice.TabStop = False
        Me.Indice.Visible = False
        '
        'ApriConfigurazioneEtichette
        '
        Me.ApriConfigurazioneEtichette.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriConfigurazioneEtichette.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriConfigurazioneEtichette.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ApriConfigurazioneEtichette.Location = New System.Drawing.Point(488, 24)
        Me.ApriConfigurazioneEtichette.Name = "ApriConfigurazioneEtichette"
        Me.ApriConfigurazioneEtichette.Size = New System.Drawing.Size(28, 25)
        Me.ApriConfigurazioneEtichette.TabIndex = 283
        Me.ApriConfigurazioneEtichette.TabStop = False
        Me.ApriConfigurazioneEtichette.Text = "«"
        Me.ApriConfigurazioneEtichette.UseVisualStyleBackColor = True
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
        Me.Label24.Size = New System.Drawing.Size(513, 16)
        Me.Label24.TabIndex = 240
        Me.Label24.Text = "Nome Etichetta"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NomeEtichetta
        '
        Me.NomeEtichetta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NomeEtichetta.BackColor = System.Drawing.Color.White
        Me.NomeEtichetta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NomeEtichetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NomeEtichetta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeEtichetta.FormattingEnabled = True
        Me.NomeEtichetta.Location = New System.Drawing.Point(2, 25)
        Me.NomeEtichetta.Name = "NomeEtichetta"
        Me.NomeEtichetta.Size = New System.Drawing.Size(486, 23)
        Me.NomeEtichetta.TabIndex = 239
        Me.NomeEtichetta.TabStop = False
        '
        'GrigliaEtichette
        '
        Me.GrigliaEtichette.AllowUserToDeleteRows = False
        Me.GrigliaEtichette.AllowUserToResizeRows = False
        Me.GrigliaEtichette.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaEtichette.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GrigliaEtichette.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaEtichette.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaEtichette.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaEtichette.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaEtichette.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GrigliaEtichette.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaEtichette.Location = New System.Drawing.Point(4, 33)
        Me.GrigliaEtichette.Name = "GrigliaEtichette"
        Me.GrigliaEtichette.RowHeadersVisible = False
        Me.GrigliaEtichette.RowTemplate.Height = 23
        Me.GrigliaEtichette.Size = New System.Drawing.Size(990, 543)
        Me.GrigliaEtichette.TabIndex = 148
        '
        'F_StampaEtichetteNEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1008, 686)
        Me.Controls.Add(Me.PulsantePerImmagine)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBoxNomeEtichetta)
        Me.Controls.Add(Me.GroupBox2)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1024, 725)
        Me.MinimumSize = New System.Drawing.Size(1024, 725)
        Me.Name = "F_StampaEtichetteNEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa Etichette"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBoxNomeEtichetta.ResumeLayout(False)
        CType(Me.GrigliaEtichette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
