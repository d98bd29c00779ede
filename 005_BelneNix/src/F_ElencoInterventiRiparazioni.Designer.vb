Partial Class F_ElencoInterventiRiparazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_ElencoInterventiRiparazioni))
        Dim DataGridViewCellStyle_Griglia As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Indice = New System.Windows.Forms.TextBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TipoSchedaAssistenza = New System.Windows.Forms.ComboBox()
        Me.CodiceSchedaAssistenza = New System.Windows.Forms.ComboBox()
        Me.LabelAlDocumento = New System.Windows.Forms.Label()
        Me.LabelDalDocumento = New System.Windows.Forms.Label()
        Me.LabelNumeroDocumento = New System.Windows.Forms.Label()
        Me.NumeroDocumento = New System.Windows.Forms.TextBox()
        Me.Al = New System.Windows.Forms.TextBox()
        Me.Dal = New System.Windows.Forms.TextBox()
        Me.ResetDocumenti = New System.Windows.Forms.Button()
        Me.CodiceDocumento = New System.Windows.Forms.ComboBox()
        Me.TipoDocumento = New System.Windows.Forms.TextBox()
        Me.ResetDate = New System.Windows.Forms.Button()
        Me.GroupBoxFatturato = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SoloNonFatturati = New System.Windows.Forms.RadioButton()
        Me.SoloFatturati = New System.Windows.Forms.RadioButton()
        Me.Tutti = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelCodiceFiscale = New System.Windows.Forms.Label()
        Me.LabelPartitaIva = New System.Windows.Forms.Label()
        Me.LabelRagioneSociale = New System.Windows.Forms.Label()
        Me.LabelCodice = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CodiceFiscale = New System.Windows.Forms.TextBox()
        Me.RagioneSociale = New System.Windows.Forms.ComboBox()
        Me.PartitaIva = New System.Windows.Forms.TextBox()
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox()
        Me.ResetRagioneSociale = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ResetCorpoDocumento = New System.Windows.Forms.Button()
        Me.LabelDescrizioneArticolo = New System.Windows.Forms.Label()
        Me.LabelCodiceArticolo = New System.Windows.Forms.Label()
        Me.DescrizioneArticolo = New System.Windows.Forms.TextBox()
        Me.CodiceArticolo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBoxDestinazione = New System.Windows.Forms.GroupBox()
        Me.LabelCodiceDestinazione = New System.Windows.Forms.Label()
        Me.CodiceDestinazione = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelTelefonoDestinazione = New System.Windows.Forms.Label()
        Me.LabelStatoDestinazione = New System.Windows.Forms.Label()
        Me.LabelDestinazione = New System.Windows.Forms.Label()
        Me.LabelProvinciaDestinazione = New System.Windows.Forms.Label()
        Me.RagioneSocialeDestinazione = New System.Windows.Forms.TextBox()
        Me.LabelComuneDestinazione = New System.Windows.Forms.Label()
        Me.LabelCapDestinazione = New System.Windows.Forms.Label()
        Me.ResetDestinazione = New System.Windows.Forms.Button()
        Me.ProvinciaDestinazione = New System.Windows.Forms.TextBox()
        Me.LabelIndirizzoDestinazione = New System.Windows.Forms.Label()
        Me.IndirizzoDestinazione = New System.Windows.Forms.TextBox()
        Me.ComuneDestinazione = New System.Windows.Forms.TextBox()
        Me.CapDestinazione = New System.Windows.Forms.TextBox()
        Me.StatoDestinazione = New System.Windows.Forms.TextBox()
        Me.TelefonoDestinazione = New System.Windows.Forms.TextBox()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBoxStatoIntervento = New System.Windows.Forms.GroupBox()
        Me.Stato = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Incaricato = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBoxDataIntervento = New System.Windows.Forms.GroupBox()
        Me.LabelAlIntervento = New System.Windows.Forms.Label()
        Me.LabelDalIntervento = New System.Windows.Forms.Label()
        Me.AlIntervento = New System.Windows.Forms.TextBox()
        Me.DalIntervento = New System.Windows.Forms.TextBox()
        Me.ResetDateIntervento = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CercaAnagrafica = New System.Windows.Forms.Button()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBoxFatturato.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxDestinazione.SuspendLayout()
        Me.GroupBoxStatoIntervento.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBoxDataIntervento.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Esporta})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 283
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
        'Esporta
        '
        Me.Esporta.AutoSize = False
        Me.Esporta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Esporta.ForeColor = System.Drawing.Color.Black
        Me.Esporta.Image = CType(resources.GetObject("Esporta.Image"), System.Drawing.Image)
        Me.Esporta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Esporta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Esporta.Name = "Esporta"
        Me.Esporta.Size = New System.Drawing.Size(70, 50)
        Me.Esporta.Text = "Esporta"
        Me.Esporta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Esporta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 297
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(684, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(516, 43)
        Me.LabelMenuTitolo.TabIndex = 298
        Me.LabelMenuTitolo.Text = "» elenco interventi ..."
        Me.LabelMenuTitolo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Indice)
        Me.GroupBox1.Controls.Add(Me.Griglia)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox1.Location = New System.Drawing.Point(286, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(974, 629)
        Me.GroupBox1.TabIndex = 299
        Me.GroupBox1.TabStop = False
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Indice.Location = New System.Drawing.Point(71, 138)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(39, 21)
        Me.Indice.TabIndex = 148
        Me.Indice.Visible = False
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
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle_Griglia.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle_Griglia.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle_Griglia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle_Griglia.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle_Griglia.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle_Griglia.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle_Griglia.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle_Griglia
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 9)
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(970, 617)
        Me.Griglia.TabIndex = 147
        Me.Griglia.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TipoSchedaAssistenza)
        Me.GroupBox5.Controls.Add(Me.CodiceSchedaAssistenza)
        Me.GroupBox5.Controls.Add(Me.LabelAlDocumento)
        Me.GroupBox5.Controls.Add(Me.LabelDalDocumento)
        Me.GroupBox5.Controls.Add(Me.LabelNumeroDocumento)
        Me.GroupBox5.Controls.Add(Me.NumeroDocumento)
        Me.GroupBox5.Controls.Add(Me.Al)
        Me.GroupBox5.Controls.Add(Me.Dal)
        Me.GroupBox5.Controls.Add(Me.ResetDocumenti)
        Me.GroupBox5.Controls.Add(Me.CodiceDocumento)
        Me.GroupBox5.Controls.Add(Me.TipoDocumento)
        Me.GroupBox5.Controls.Add(Me.ResetDate)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox5.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(277, 57)
        Me.GroupBox5.TabIndex = 300
        Me.GroupBox5.TabStop = False
        '
        'TipoSchedaAssistenza
        '
        Me.TipoSchedaAssistenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TipoSchedaAssistenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoSchedaAssistenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoSchedaAssistenza.FormattingEnabled = True
        Me.TipoSchedaAssistenza.Items.AddRange(New Object() {"Intervento Esterno", "Riparazione"})
        Me.TipoSchedaAssistenza.Location = New System.Drawing.Point(49, 9)
        Me.TipoSchedaAssistenza.Name = "TipoSchedaAssistenza"
        Me.TipoSchedaAssistenza.Size = New System.Drawing.Size(226, 23)
        Me.TipoSchedaAssistenza.TabIndex = 275
        '
        'CodiceSchedaAssistenza
        '
        Me.CodiceSchedaAssistenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceSchedaAssistenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceSchedaAssistenza.Enabled = False
        Me.CodiceSchedaAssistenza.FormattingEnabled = True
        Me.CodiceSchedaAssistenza.Items.AddRange(New Object() {"INT", "RIP"})
        Me.CodiceSchedaAssistenza.Location = New System.Drawing.Point(2, 9)
        Me.CodiceSchedaAssistenza.Name = "CodiceSchedaAssistenza"
        Me.CodiceSchedaAssistenza.Size = New System.Drawing.Size(46, 23)
        Me.CodiceSchedaAssistenza.TabIndex = 274
        '
        'LabelAlDocumento
        '
        Me.LabelAlDocumento.BackColor = System.Drawing.Color.White
        Me.LabelAlDocumento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAlDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlDocumento.ForeColor = System.Drawing.Color.Silver
        Me.LabelAlDocumento.Location = New System.Drawing.Point(167, 34)
        Me.LabelAlDocumento.Name = "LabelAlDocumento"
        Me.LabelAlDocumento.Size = New System.Drawing.Size(84, 18)
        Me.LabelAlDocumento.TabIndex = 273
        Me.LabelAlDocumento.Text = "Al ..."
        Me.LabelAlDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDalDocumento
        '
        Me.LabelDalDocumento.BackColor = System.Drawing.Color.White
        Me.LabelDalDocumento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDalDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDalDocumento.ForeColor = System.Drawing.Color.Silver
        Me.LabelDalDocumento.Location = New System.Drawing.Point(79, 34)
        Me.LabelDalDocumento.Name = "LabelDalDocumento"
        Me.LabelDalDocumento.Size = New System.Drawing.Size(82, 18)
        Me.LabelDalDocumento.TabIndex = 272
        Me.LabelDalDocumento.Text = "Dal ..."
        Me.LabelDalDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNumeroDocumento
        '
        Me.LabelNumeroDocumento.BackColor = System.Drawing.Color.White
        Me.LabelNumeroDocumento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNumeroDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroDocumento.ForeColor = System.Drawing.Color.Silver
        Me.LabelNumeroDocumento.Location = New System.Drawing.Point(5, 34)
        Me.LabelNumeroDocumento.Name = "LabelNumeroDocumento"
        Me.LabelNumeroDocumento.Size = New System.Drawing.Size(68, 18)
        Me.LabelNumeroDocumento.TabIndex = 271
        Me.LabelNumeroDocumento.Text = "N° ..."
        Me.LabelNumeroDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumeroDocumento
        '
        Me.NumeroDocumento.BackColor = System.Drawing.Color.White
        Me.NumeroDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroDocumento.Location = New System.Drawing.Point(2, 33)
        Me.NumeroDocumento.Name = "NumeroDocumento"
        Me.NumeroDocumento.Size = New System.Drawing.Size(74, 21)
        Me.NumeroDocumento.TabIndex = 146
        Me.NumeroDocumento.TabStop = False
        Me.NumeroDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Al
        '
        Me.Al.BackColor = System.Drawing.Color.White
        Me.Al.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Al.Location = New System.Drawing.Point(165, 33)
        Me.Al.Name = "Al"
        Me.Al.Size = New System.Drawing.Size(87, 21)
        Me.Al.TabIndex = 3
        Me.Al.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Dal
        '
        Me.Dal.BackColor = System.Drawing.Color.White
        Me.Dal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dal.Location = New System.Drawing.Point(77, 33)
        Me.Dal.Name = "Dal"
        Me.Dal.Size = New System.Drawing.Size(87, 21)
        Me.Dal.TabIndex = 2
        Me.Dal.TabStop = False
        Me.Dal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResetDocumenti
        '
        Me.ResetDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDocumenti.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetDocumenti.Image = CType(resources.GetObject("ResetDocumenti.Image"), System.Drawing.Image)
        Me.ResetDocumenti.Location = New System.Drawing.Point(210, 83)
        Me.ResetDocumenti.Name = "ResetDocumenti"
        Me.ResetDocumenti.Size = New System.Drawing.Size(23, 25)
        Me.ResetDocumenti.TabIndex = 145
        Me.ResetDocumenti.TabStop = False
        Me.ResetDocumenti.UseVisualStyleBackColor = True
        Me.ResetDocumenti.Visible = False
        '
        'CodiceDocumento
        '
        Me.CodiceDocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodiceDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumento.FormattingEnabled = True
        Me.CodiceDocumento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceDocumento.ItemHeight = 15
        Me.CodiceDocumento.Location = New System.Drawing.Point(123, 84)
        Me.CodiceDocumento.MaxDropDownItems = 30
        Me.CodiceDocumento.Name = "CodiceDocumento"
        Me.CodiceDocumento.Size = New System.Drawing.Size(78, 23)
        Me.CodiceDocumento.TabIndex = 0
        Me.CodiceDocumento.TabStop = False
        Me.CodiceDocumento.Visible = False
        '
        'TipoDocumento
        '
        Me.TipoDocumento.BackColor = System.Drawing.SystemColors.Info
        Me.TipoDocumento.Enabled = False
        Me.TipoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumento.Location = New System.Drawing.Point(3, 86)
        Me.TipoDocumento.Name = "TipoDocumento"
        Me.TipoDocumento.ReadOnly = True
        Me.TipoDocumento.Size = New System.Drawing.Size(163, 21)
        Me.TipoDocumento.TabIndex = 1
        Me.TipoDocumento.TabStop = False
        Me.TipoDocumento.Visible = False
        '
        'ResetDate
        '
        Me.ResetDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetDate.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetDate.Image = CType(resources.GetObject("ResetDate.Image"), System.Drawing.Image)
        Me.ResetDate.Location = New System.Drawing.Point(252, 32)
        Me.ResetDate.Name = "ResetDate"
        Me.ResetDate.Size = New System.Drawing.Size(24, 23)
        Me.ResetDate.TabIndex = 143
        Me.ResetDate.TabStop = False
        Me.ResetDate.UseVisualStyleBackColor = True
        '
        'GroupBoxFatturato
        '
        Me.GroupBoxFatturato.Controls.Add(Me.Label16)
        Me.GroupBoxFatturato.Controls.Add(Me.Label11)
        Me.GroupBoxFatturato.Controls.Add(Me.SoloNonFatturati)
        Me.GroupBoxFatturato.Controls.Add(Me.SoloFatturati)
        Me.GroupBoxFatturato.Controls.Add(Me.Tutti)
        Me.GroupBoxFatturato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxFatturato.Location = New System.Drawing.Point(4, 246)
        Me.GroupBoxFatturato.Name = "GroupBoxFatturato"
        Me.GroupBoxFatturato.Size = New System.Drawing.Size(277, 33)
        Me.GroupBoxFatturato.TabIndex = 303
        Me.GroupBoxFatturato.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(61, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 15)
        Me.Label16.TabIndex = 138
        Me.Label16.Text = "/"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(155, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 15)
        Me.Label11.TabIndex = 137
        Me.Label11.Text = "/"
        '
        'SoloNonFatturati
        '
        Me.SoloNonFatturati.AutoSize = True
        Me.SoloNonFatturati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloNonFatturati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloNonFatturati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SoloNonFatturati.Location = New System.Drawing.Point(171, 10)
        Me.SoloNonFatturati.Name = "SoloNonFatturati"
        Me.SoloNonFatturati.Size = New System.Drawing.Size(97, 19)
        Me.SoloNonFatturati.TabIndex = 2
        Me.SoloNonFatturati.TabStop = True
        Me.SoloNonFatturati.Text = "Non Fatturati"
        Me.SoloNonFatturati.UseVisualStyleBackColor = True
        '
        'SoloFatturati
        '
        Me.SoloFatturati.AutoSize = True
        Me.SoloFatturati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloFatturati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloFatturati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SoloFatturati.Location = New System.Drawing.Point(79, 10)
        Me.SoloFatturati.Name = "SoloFatturati"
        Me.SoloFatturati.Size = New System.Drawing.Size(72, 19)
        Me.SoloFatturati.TabIndex = 1
        Me.SoloFatturati.TabStop = True
        Me.SoloFatturati.Text = "Fatturati"
        Me.SoloFatturati.UseVisualStyleBackColor = True
        '
        'Tutti
        '
        Me.Tutti.AutoSize = True
        Me.Tutti.Checked = True
        Me.Tutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tutti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tutti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Tutti.Location = New System.Drawing.Point(5, 10)
        Me.Tutti.Name = "Tutti"
        Me.Tutti.Size = New System.Drawing.Size(49, 19)
        Me.Tutti.TabIndex = 0
        Me.Tutti.TabStop = True
        Me.Tutti.Text = "Tutti"
        Me.Tutti.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CercaAnagrafica)
        Me.GroupBox3.Controls.Add(Me.LabelCodiceFiscale)
        Me.GroupBox3.Controls.Add(Me.LabelPartitaIva)
        Me.GroupBox3.Controls.Add(Me.LabelRagioneSociale)
        Me.GroupBox3.Controls.Add(Me.LabelCodice)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.CodiceFiscale)
        Me.GroupBox3.Controls.Add(Me.RagioneSociale)
        Me.GroupBox3.Controls.Add(Me.PartitaIva)
        Me.GroupBox3.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox3.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBox3.Controls.Add(Me.ResetRagioneSociale)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 274)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(277, 74)
        Me.GroupBox3.TabIndex = 301
        Me.GroupBox3.TabStop = False
        '
        'LabelCodiceFiscale
        '
        Me.LabelCodiceFiscale.BackColor = System.Drawing.Color.White
        Me.LabelCodiceFiscale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceFiscale.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceFiscale.Location = New System.Drawing.Point(119, 51)
        Me.LabelCodiceFiscale.Name = "LabelCodiceFiscale"
        Me.LabelCodiceFiscale.Size = New System.Drawing.Size(132, 18)
        Me.LabelCodiceFiscale.TabIndex = 270
        Me.LabelCodiceFiscale.Text = "Codice Fiscale ..."
        Me.LabelCodiceFiscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPartitaIva
        '
        Me.LabelPartitaIva.BackColor = System.Drawing.Color.White
        Me.LabelPartitaIva.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPartitaIva.ForeColor = System.Drawing.Color.Silver
        Me.LabelPartitaIva.Location = New System.Drawing.Point(4, 51)
        Me.LabelPartitaIva.Name = "LabelPartitaIva"
        Me.LabelPartitaIva.Size = New System.Drawing.Size(109, 18)
        Me.LabelPartitaIva.TabIndex = 269
        Me.LabelPartitaIva.Text = "P.Iva ..."
        Me.LabelPartitaIva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRagioneSociale
        '
        Me.LabelRagioneSociale.BackColor = System.Drawing.Color.White
        Me.LabelRagioneSociale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRagioneSociale.ForeColor = System.Drawing.Color.Silver
        Me.LabelRagioneSociale.Location = New System.Drawing.Point(63, 27)
        Me.LabelRagioneSociale.Name = "LabelRagioneSociale"
        Me.LabelRagioneSociale.Size = New System.Drawing.Size(187, 21)
        Me.LabelRagioneSociale.TabIndex = 268
        Me.LabelRagioneSociale.Text = "Ragione Sociale ..."
        Me.LabelRagioneSociale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCodice
        '
        Me.LabelCodice.BackColor = System.Drawing.Color.White
        Me.LabelCodice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodice.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodice.Location = New System.Drawing.Point(4, 27)
        Me.LabelCodice.Name = "LabelCodice"
        Me.LabelCodice.Size = New System.Drawing.Size(56, 21)
        Me.LabelCodice.TabIndex = 267
        Me.LabelCodice.Text = "Codice"
        Me.LabelCodice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(2, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 16)
        Me.Label2.TabIndex = 266
        Me.Label2.Text = "Cliente"
        '
        'CodiceFiscale
        '
        Me.CodiceFiscale.BackColor = System.Drawing.Color.White
        Me.CodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFiscale.Location = New System.Drawing.Point(117, 50)
        Me.CodiceFiscale.Name = "CodiceFiscale"
        Me.CodiceFiscale.Size = New System.Drawing.Size(135, 21)
        Me.CodiceFiscale.TabIndex = 3
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.Color.White
        Me.RagioneSociale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.ItemHeight = 15
        Me.RagioneSociale.Location = New System.Drawing.Point(62, 26)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(190, 23)
        Me.RagioneSociale.TabIndex = 1
        '
        'PartitaIva
        '
        Me.PartitaIva.BackColor = System.Drawing.Color.White
        Me.PartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIva.Location = New System.Drawing.Point(2, 50)
        Me.PartitaIva.Name = "PartitaIva"
        Me.PartitaIva.Size = New System.Drawing.Size(114, 21)
        Me.PartitaIva.TabIndex = 2
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(118, 78)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.IndiceAnagrafica.TabIndex = 140
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.CodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(2, 26)
        Me.CodiceAnagrafica.Multiline = True
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(59, 23)
        Me.CodiceAnagrafica.TabIndex = 0
        '
        'ResetRagioneSociale
        '
        Me.ResetRagioneSociale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetRagioneSociale.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetRagioneSociale.Image = CType(resources.GetObject("ResetRagioneSociale.Image"), System.Drawing.Image)
        Me.ResetRagioneSociale.Location = New System.Drawing.Point(252, 49)
        Me.ResetRagioneSociale.Name = "ResetRagioneSociale"
        Me.ResetRagioneSociale.Size = New System.Drawing.Size(24, 23)
        Me.ResetRagioneSociale.TabIndex = 144
        Me.ResetRagioneSociale.TabStop = False
        Me.ResetRagioneSociale.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ResetCorpoDocumento)
        Me.GroupBox2.Controls.Add(Me.LabelDescrizioneArticolo)
        Me.GroupBox2.Controls.Add(Me.LabelCodiceArticolo)
        Me.GroupBox2.Controls.Add(Me.DescrizioneArticolo)
        Me.GroupBox2.Controls.Add(Me.CodiceArticolo)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 343)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(277, 72)
        Me.GroupBox2.TabIndex = 302
        Me.GroupBox2.TabStop = False
        '
        'ResetCorpoDocumento
        '
        Me.ResetCorpoDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCorpoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCorpoDocumento.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCorpoDocumento.Image = CType(resources.GetObject("ResetCorpoDocumento.Image"), System.Drawing.Image)
        Me.ResetCorpoDocumento.Location = New System.Drawing.Point(253, 25)
        Me.ResetCorpoDocumento.Name = "ResetCorpoDocumento"
        Me.ResetCorpoDocumento.Size = New System.Drawing.Size(23, 23)
        Me.ResetCorpoDocumento.TabIndex = 271
        Me.ResetCorpoDocumento.TabStop = False
        Me.ResetCorpoDocumento.UseVisualStyleBackColor = True
        '
        'LabelDescrizioneArticolo
        '
        Me.LabelDescrizioneArticolo.BackColor = System.Drawing.Color.White
        Me.LabelDescrizioneArticolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizioneArticolo.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizioneArticolo.Location = New System.Drawing.Point(3, 49)
        Me.LabelDescrizioneArticolo.Name = "LabelDescrizioneArticolo"
        Me.LabelDescrizioneArticolo.Size = New System.Drawing.Size(266, 18)
        Me.LabelDescrizioneArticolo.TabIndex = 269
        Me.LabelDescrizioneArticolo.Text = "Descrizione ..."
        Me.LabelDescrizioneArticolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCodiceArticolo
        '
        Me.LabelCodiceArticolo.BackColor = System.Drawing.Color.White
        Me.LabelCodiceArticolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceArticolo.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceArticolo.Location = New System.Drawing.Point(4, 27)
        Me.LabelCodiceArticolo.Name = "LabelCodiceArticolo"
        Me.LabelCodiceArticolo.Size = New System.Drawing.Size(246, 18)
        Me.LabelCodiceArticolo.TabIndex = 270
        Me.LabelCodiceArticolo.Text = "Codice ..."
        Me.LabelCodiceArticolo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DescrizioneArticolo
        '
        Me.DescrizioneArticolo.BackColor = System.Drawing.Color.White
        Me.DescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneArticolo.Location = New System.Drawing.Point(2, 48)
        Me.DescrizioneArticolo.MaxLength = 255
        Me.DescrizioneArticolo.Name = "DescrizioneArticolo"
        Me.DescrizioneArticolo.Size = New System.Drawing.Size(273, 21)
        Me.DescrizioneArticolo.TabIndex = 1
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.BackColor = System.Drawing.Color.White
        Me.CodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceArticolo.Location = New System.Drawing.Point(2, 26)
        Me.CodiceArticolo.MaxLength = 255
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.Size = New System.Drawing.Size(251, 21)
        Me.CodiceArticolo.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(2, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(273, 16)
        Me.Label9.TabIndex = 266
        Me.Label9.Text = "Righe Scheda Assistenza"
        '
        'GroupBoxDestinazione
        '
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelCodiceDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.CodiceDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.Label7)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelTelefonoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelStatoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelProvinciaDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.RagioneSocialeDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelComuneDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelCapDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.ResetDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.ProvinciaDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelIndirizzoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.IndirizzoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.ComuneDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.CapDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.StatoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.TelefonoDestinazione)
        Me.GroupBoxDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDestinazione.Location = New System.Drawing.Point(4, 410)
        Me.GroupBoxDestinazione.Name = "GroupBoxDestinazione"
        Me.GroupBoxDestinazione.Size = New System.Drawing.Size(277, 116)
        Me.GroupBoxDestinazione.TabIndex = 304
        Me.GroupBoxDestinazione.TabStop = False
        '
        'LabelCodiceDestinazione
        '
        Me.LabelCodiceDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelCodiceDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceDestinazione.Location = New System.Drawing.Point(3, 27)
        Me.LabelCodiceDestinazione.Name = "LabelCodiceDestinazione"
        Me.LabelCodiceDestinazione.Size = New System.Drawing.Size(66, 18)
        Me.LabelCodiceDestinazione.TabIndex = 275
        Me.LabelCodiceDestinazione.Text = "Codice ..."
        Me.LabelCodiceDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CodiceDestinazione
        '
        Me.CodiceDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDestinazione.Location = New System.Drawing.Point(2, 26)
        Me.CodiceDestinazione.MaxLength = 255
        Me.CodiceDestinazione.Name = "CodiceDestinazione"
        Me.CodiceDestinazione.Size = New System.Drawing.Size(69, 21)
        Me.CodiceDestinazione.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(2, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(273, 16)
        Me.Label7.TabIndex = 269
        Me.Label7.Text = "Presso"
        '
        'LabelTelefonoDestinazione
        '
        Me.LabelTelefonoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelTelefonoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelTelefonoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTelefonoDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelTelefonoDestinazione.Location = New System.Drawing.Point(143, 93)
        Me.LabelTelefonoDestinazione.Name = "LabelTelefonoDestinazione"
        Me.LabelTelefonoDestinazione.Size = New System.Drawing.Size(130, 18)
        Me.LabelTelefonoDestinazione.TabIndex = 268
        Me.LabelTelefonoDestinazione.Text = "Telefono ..."
        Me.LabelTelefonoDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelStatoDestinazione
        '
        Me.LabelStatoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelStatoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelStatoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatoDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelStatoDestinazione.Location = New System.Drawing.Point(4, 93)
        Me.LabelStatoDestinazione.Name = "LabelStatoDestinazione"
        Me.LabelStatoDestinazione.Size = New System.Drawing.Size(134, 18)
        Me.LabelStatoDestinazione.TabIndex = 267
        Me.LabelStatoDestinazione.Text = "Stato ..."
        Me.LabelStatoDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDestinazione
        '
        Me.LabelDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelDestinazione.Location = New System.Drawing.Point(74, 27)
        Me.LabelDestinazione.Name = "LabelDestinazione"
        Me.LabelDestinazione.Size = New System.Drawing.Size(176, 18)
        Me.LabelDestinazione.TabIndex = 266
        Me.LabelDestinazione.Text = "Destinazione ..."
        Me.LabelDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelProvinciaDestinazione
        '
        Me.LabelProvinciaDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelProvinciaDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelProvinciaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProvinciaDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelProvinciaDestinazione.Location = New System.Drawing.Point(232, 71)
        Me.LabelProvinciaDestinazione.Name = "LabelProvinciaDestinazione"
        Me.LabelProvinciaDestinazione.Size = New System.Drawing.Size(40, 18)
        Me.LabelProvinciaDestinazione.TabIndex = 232
        Me.LabelProvinciaDestinazione.Text = "Pr ..."
        Me.LabelProvinciaDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RagioneSocialeDestinazione
        '
        Me.RagioneSocialeDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RagioneSocialeDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeDestinazione.Location = New System.Drawing.Point(72, 26)
        Me.RagioneSocialeDestinazione.MaxLength = 255
        Me.RagioneSocialeDestinazione.Name = "RagioneSocialeDestinazione"
        Me.RagioneSocialeDestinazione.Size = New System.Drawing.Size(180, 21)
        Me.RagioneSocialeDestinazione.TabIndex = 0
        '
        'LabelComuneDestinazione
        '
        Me.LabelComuneDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelComuneDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelComuneDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelComuneDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelComuneDestinazione.Location = New System.Drawing.Point(61, 71)
        Me.LabelComuneDestinazione.Name = "LabelComuneDestinazione"
        Me.LabelComuneDestinazione.Size = New System.Drawing.Size(167, 18)
        Me.LabelComuneDestinazione.TabIndex = 230
        Me.LabelComuneDestinazione.Text = "Comune ..."
        Me.LabelComuneDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCapDestinazione
        '
        Me.LabelCapDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelCapDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCapDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCapDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelCapDestinazione.Location = New System.Drawing.Point(4, 71)
        Me.LabelCapDestinazione.Name = "LabelCapDestinazione"
        Me.LabelCapDestinazione.Size = New System.Drawing.Size(54, 18)
        Me.LabelCapDestinazione.TabIndex = 231
        Me.LabelCapDestinazione.Text = "Cap ..."
        Me.LabelCapDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ResetDestinazione
        '
        Me.ResetDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetDestinazione.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetDestinazione.Image = CType(resources.GetObject("ResetDestinazione.Image"), System.Drawing.Image)
        Me.ResetDestinazione.Location = New System.Drawing.Point(252, 25)
        Me.ResetDestinazione.Name = "ResetDestinazione"
        Me.ResetDestinazione.Size = New System.Drawing.Size(24, 23)
        Me.ResetDestinazione.TabIndex = 202
        Me.ResetDestinazione.TabStop = False
        Me.ResetDestinazione.UseVisualStyleBackColor = True
        '
        'ProvinciaDestinazione
        '
        Me.ProvinciaDestinazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ProvinciaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaDestinazione.Location = New System.Drawing.Point(230, 70)
        Me.ProvinciaDestinazione.MaxLength = 255
        Me.ProvinciaDestinazione.Name = "ProvinciaDestinazione"
        Me.ProvinciaDestinazione.Size = New System.Drawing.Size(45, 21)
        Me.ProvinciaDestinazione.TabIndex = 4
        Me.ProvinciaDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelIndirizzoDestinazione
        '
        Me.LabelIndirizzoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelIndirizzoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIndirizzoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndirizzoDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelIndirizzoDestinazione.Location = New System.Drawing.Point(4, 49)
        Me.LabelIndirizzoDestinazione.Name = "LabelIndirizzoDestinazione"
        Me.LabelIndirizzoDestinazione.Size = New System.Drawing.Size(270, 18)
        Me.LabelIndirizzoDestinazione.TabIndex = 229
        Me.LabelIndirizzoDestinazione.Text = "Indirizzo ..."
        Me.LabelIndirizzoDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IndirizzoDestinazione
        '
        Me.IndirizzoDestinazione.BackColor = System.Drawing.Color.White
        Me.IndirizzoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoDestinazione.Location = New System.Drawing.Point(2, 48)
        Me.IndirizzoDestinazione.MaxLength = 255
        Me.IndirizzoDestinazione.Name = "IndirizzoDestinazione"
        Me.IndirizzoDestinazione.Size = New System.Drawing.Size(273, 21)
        Me.IndirizzoDestinazione.TabIndex = 1
        '
        'ComuneDestinazione
        '
        Me.ComuneDestinazione.BackColor = System.Drawing.Color.White
        Me.ComuneDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneDestinazione.Location = New System.Drawing.Point(60, 70)
        Me.ComuneDestinazione.MaxLength = 255
        Me.ComuneDestinazione.Name = "ComuneDestinazione"
        Me.ComuneDestinazione.Size = New System.Drawing.Size(169, 21)
        Me.ComuneDestinazione.TabIndex = 3
        '
        'CapDestinazione
        '
        Me.CapDestinazione.BackColor = System.Drawing.Color.White
        Me.CapDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapDestinazione.Location = New System.Drawing.Point(2, 70)
        Me.CapDestinazione.MaxLength = 255
        Me.CapDestinazione.Name = "CapDestinazione"
        Me.CapDestinazione.Size = New System.Drawing.Size(57, 21)
        Me.CapDestinazione.TabIndex = 2
        Me.CapDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'StatoDestinazione
        '
        Me.StatoDestinazione.BackColor = System.Drawing.Color.White
        Me.StatoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatoDestinazione.Location = New System.Drawing.Point(2, 92)
        Me.StatoDestinazione.MaxLength = 255
        Me.StatoDestinazione.Name = "StatoDestinazione"
        Me.StatoDestinazione.Size = New System.Drawing.Size(138, 21)
        Me.StatoDestinazione.TabIndex = 5
        '
        'TelefonoDestinazione
        '
        Me.TelefonoDestinazione.BackColor = System.Drawing.Color.White
        Me.TelefonoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelefonoDestinazione.Location = New System.Drawing.Point(141, 92)
        Me.TelefonoDestinazione.MaxLength = 255
        Me.TelefonoDestinazione.Name = "TelefonoDestinazione"
        Me.TelefonoDestinazione.Size = New System.Drawing.Size(134, 21)
        Me.TelefonoDestinazione.TabIndex = 6
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'GroupBoxStatoIntervento
        '
        Me.GroupBoxStatoIntervento.Controls.Add(Me.Stato)
        Me.GroupBoxStatoIntervento.Controls.Add(Me.Label8)
        Me.GroupBoxStatoIntervento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxStatoIntervento.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxStatoIntervento.Location = New System.Drawing.Point(4, 152)
        Me.GroupBoxStatoIntervento.Name = "GroupBoxStatoIntervento"
        Me.GroupBoxStatoIntervento.Size = New System.Drawing.Size(277, 52)
        Me.GroupBoxStatoIntervento.TabIndex = 356
        Me.GroupBoxStatoIntervento.TabStop = False
        '
        'Stato
        '
        Me.Stato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Stato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Stato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stato.FormattingEnabled = True
        Me.Stato.Location = New System.Drawing.Point(2, 26)
        Me.Stato.Name = "Stato"
        Me.Stato.Size = New System.Drawing.Size(273, 23)
        Me.Stato.TabIndex = 277
        Me.Stato.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(2, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(273, 16)
        Me.Label8.TabIndex = 263
        Me.Label8.Text = "Stato"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Incaricato)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, 199)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(277, 52)
        Me.GroupBox4.TabIndex = 357
        Me.GroupBox4.TabStop = False
        '
        'Incaricato
        '
        Me.Incaricato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Incaricato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Incaricato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Incaricato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Incaricato.FormattingEnabled = True
        Me.Incaricato.Location = New System.Drawing.Point(2, 26)
        Me.Incaricato.Name = "Incaricato"
        Me.Incaricato.Size = New System.Drawing.Size(273, 23)
        Me.Incaricato.TabIndex = 277
        Me.Incaricato.TabStop = False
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
        Me.Label1.Size = New System.Drawing.Size(273, 16)
        Me.Label1.TabIndex = 263
        Me.Label1.Text = "Incaricato"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxDataIntervento
        '
        Me.GroupBoxDataIntervento.Controls.Add(Me.LabelAlIntervento)
        Me.GroupBoxDataIntervento.Controls.Add(Me.LabelDalIntervento)
        Me.GroupBoxDataIntervento.Controls.Add(Me.AlIntervento)
        Me.GroupBoxDataIntervento.Controls.Add(Me.DalIntervento)
        Me.GroupBoxDataIntervento.Controls.Add(Me.ResetDateIntervento)
        Me.GroupBoxDataIntervento.Controls.Add(Me.Label3)
        Me.GroupBoxDataIntervento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDataIntervento.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxDataIntervento.Location = New System.Drawing.Point(3, 106)
        Me.GroupBoxDataIntervento.Name = "GroupBoxDataIntervento"
        Me.GroupBoxDataIntervento.Size = New System.Drawing.Size(277, 51)
        Me.GroupBoxDataIntervento.TabIndex = 358
        Me.GroupBoxDataIntervento.TabStop = False
        '
        'LabelAlIntervento
        '
        Me.LabelAlIntervento.BackColor = System.Drawing.Color.White
        Me.LabelAlIntervento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAlIntervento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlIntervento.ForeColor = System.Drawing.Color.Silver
        Me.LabelAlIntervento.Location = New System.Drawing.Point(129, 27)
        Me.LabelAlIntervento.Name = "LabelAlIntervento"
        Me.LabelAlIntervento.Size = New System.Drawing.Size(122, 18)
        Me.LabelAlIntervento.TabIndex = 280
        Me.LabelAlIntervento.Text = "Al ..."
        Me.LabelAlIntervento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDalIntervento
        '
        Me.LabelDalIntervento.BackColor = System.Drawing.Color.White
        Me.LabelDalIntervento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDalIntervento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDalIntervento.ForeColor = System.Drawing.Color.Silver
        Me.LabelDalIntervento.Location = New System.Drawing.Point(3, 27)
        Me.LabelDalIntervento.Name = "LabelDalIntervento"
        Me.LabelDalIntervento.Size = New System.Drawing.Size(122, 18)
        Me.LabelDalIntervento.TabIndex = 279
        Me.LabelDalIntervento.Text = "Dal ..."
        Me.LabelDalIntervento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AlIntervento
        '
        Me.AlIntervento.BackColor = System.Drawing.Color.White
        Me.AlIntervento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlIntervento.Location = New System.Drawing.Point(127, 26)
        Me.AlIntervento.Name = "AlIntervento"
        Me.AlIntervento.Size = New System.Drawing.Size(125, 21)
        Me.AlIntervento.TabIndex = 275
        Me.AlIntervento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DalIntervento
        '
        Me.DalIntervento.BackColor = System.Drawing.Color.White
        Me.DalIntervento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DalIntervento.Location = New System.Drawing.Point(2, 26)
        Me.DalIntervento.Name = "DalIntervento"
        Me.DalIntervento.Size = New System.Drawing.Size(124, 21)
        Me.DalIntervento.TabIndex = 274
        Me.DalIntervento.TabStop = False
        Me.DalIntervento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResetDateIntervento
        '
        Me.ResetDateIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDateIntervento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetDateIntervento.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetDateIntervento.Image = CType(resources.GetObject("ResetDateIntervento.Image"), System.Drawing.Image)
        Me.ResetDateIntervento.Location = New System.Drawing.Point(252, 25)
        Me.ResetDateIntervento.Name = "ResetDateIntervento"
        Me.ResetDateIntervento.Size = New System.Drawing.Size(24, 23)
        Me.ResetDateIntervento.TabIndex = 276
        Me.ResetDateIntervento.TabStop = False
        Me.ResetDateIntervento.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(2, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(273, 16)
        Me.Label3.TabIndex = 263
        Me.Label3.Text = "Data Intervento"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CercaAnagrafica
        '
        Me.CercaAnagrafica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CercaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaAnagrafica.ForeColor = System.Drawing.Color.Black
        Me.CercaAnagrafica.Image = CType(resources.GetObject("CercaAnagrafica.Image"), System.Drawing.Image)
        Me.CercaAnagrafica.Location = New System.Drawing.Point(252, 25)
        Me.CercaAnagrafica.Name = "CercaAnagrafica"
        Me.CercaAnagrafica.Size = New System.Drawing.Size(24, 25)
        Me.CercaAnagrafica.TabIndex = 358
        Me.CercaAnagrafica.TabStop = False
        Me.CercaAnagrafica.UseVisualStyleBackColor = True
        '
        'F_ElencoInterventiRiparazioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBoxDataIntervento)
        Me.Controls.Add(Me.GroupBoxStatoIntervento)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBoxFatturato)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBoxDestinazione)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_ElencoInterventiRiparazioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Interventi / Riparazioni"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBoxFatturato.ResumeLayout(False)
        Me.GroupBoxFatturato.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxDestinazione.ResumeLayout(False)
        Me.GroupBoxDestinazione.PerformLayout()
        Me.GroupBoxStatoIntervento.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBoxDataIntervento.ResumeLayout(False)
        Me.GroupBoxDataIntervento.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
