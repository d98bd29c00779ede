Partial Class F_ElencoDocumenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_ElencoDocumenti))
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TipoDocumento = New System.Windows.Forms.ComboBox
        Me.LabelAlDocumento = New System.Windows.Forms.Label
        Me.LabelDalDocumento = New System.Windows.Forms.Label
        Me.LabelNumeroDocumento = New System.Windows.Forms.Label
        Me.NumeroDocumento = New System.Windows.Forms.TextBox
        Me.Al = New System.Windows.Forms.TextBox
        Me.Dal = New System.Windows.Forms.TextBox
        Me.CodiceDocumento = New System.Windows.Forms.ComboBox
        Me.ResetDate = New System.Windows.Forms.Button
        Me.Doc = New System.Windows.Forms.ComboBox
        Me.PartitaIva = New System.Windows.Forms.TextBox
        Me.ResetRagioneSociale = New System.Windows.Forms.Button
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox
        Me.RagioneSociale = New System.Windows.Forms.ComboBox
        Me.Indice = New System.Windows.Forms.TextBox
        Me.Griglia = New System.Windows.Forms.DataGridView
        Me.LabelNumeroDocumenti = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CercaAnagrafica = New System.Windows.Forms.Button
        Me.LabelAltro = New System.Windows.Forms.Label
        Me.Altro = New System.Windows.Forms.ComboBox
        Me.LabelCodiceFiscale = New System.Windows.Forms.Label
        Me.LabelPartitaIva = New System.Windows.Forms.Label
        Me.LabelRagioneSociale = New System.Windows.Forms.Label
        Me.LabelCodice = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CodiceFiscale = New System.Windows.Forms.TextBox
        Me.NumeroRiferimento = New System.Windows.Forms.TextBox
        Me.Riferimento = New System.Windows.Forms.TextBox
        Me.DalRiferimento = New System.Windows.Forms.TextBox
        Me.ResetRiferimento = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxAgente = New System.Windows.Forms.GroupBox
        Me.PercentualeProvvigioneAgente = New System.Windows.Forms.Label
        Me.CodiceAgente = New System.Windows.Forms.ComboBox
        Me.Agente = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ResetDestinazione = New System.Windows.Forms.Button
        Me.RagioneSocialeDestinazione = New System.Windows.Forms.TextBox
        Me.StatoDestinazione = New System.Windows.Forms.TextBox
        Me.ProvinciaDestinazione = New System.Windows.Forms.TextBox
        Me.ComuneDestinazione = New System.Windows.Forms.TextBox
        Me.IndirizzoDestinazione = New System.Windows.Forms.TextBox
        Me.TelefonoDestinazione = New System.Windows.Forms.TextBox
        Me.CapDestinazione = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CercaDestinazione = New System.Windows.Forms.Button
        Me.LabelCodiceDestinazione = New System.Windows.Forms.Label
        Me.CodiceDestinazione = New System.Windows.Forms.TextBox
        Me.LabelCausale = New System.Windows.Forms.Label
        Me.Causale = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.LabelTelefonoDestinazione = New System.Windows.Forms.Label
        Me.LabelStatoDestinazione = New System.Windows.Forms.Label
        Me.LabelDestinazione = New System.Windows.Forms.Label
        Me.LabelProvinciaDestinazione = New System.Windows.Forms.Label
        Me.LabelComuneDestinazione = New System.Windows.Forms.Label
        Me.LabelCapDestinazione = New System.Windows.Forms.Label
        Me.LabelIndirizzoDestinazione = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.CercaRiferimento = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabelAlRiferimento = New System.Windows.Forms.Label
        Me.LabelDalRiferimento = New System.Windows.Forms.Label
        Me.LabelNumeroRiferimento = New System.Windows.Forms.Label
        Me.LabelRiferimento = New System.Windows.Forms.Label
        Me.AlRiferimento = New System.Windows.Forms.TextBox
        Me.CodiceBanca = New System.Windows.Forms.ComboBox
        Me.Banca = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CercaRigheDocumento = New System.Windows.Forms.Button
        Me.ResetCorpoDocumento = New System.Windows.Forms.Button
        Me.LabelDescrizioneArticolo = New System.Windows.Forms.Label
        Me.LabelCodiceArticolo = New System.Windows.Forms.Label
        Me.DescrizioneArticolo = New System.Windows.Forms.TextBox
        Me.CodiceArticolo = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CodicePagamento = New System.Windows.Forms.ComboBox
        Me.Pagamento = New System.Windows.Forms.ComboBox
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem
        Me.EsportazioneStandard = New System.Windows.Forms.ToolStripMenuItem
        Me.EsportazioneDatiAccompagnatori = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelMenuTitolo = New System.Windows.Forms.Label
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboRiferimentoDocumento = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Tutti = New System.Windows.Forms.RadioButton
        Me.SoloFatturati = New System.Windows.Forms.RadioButton
        Me.SoloNonFatturati = New System.Windows.Forms.RadioButton
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBoxFatturato = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CodiceVettore = New System.Windows.Forms.ComboBox
        Me.Vettore = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.GroupBox5.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxAgente.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBoxFatturato.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TipoDocumento)
        Me.GroupBox5.Controls.Add(Me.LabelAlDocumento)
        Me.GroupBox5.Controls.Add(Me.LabelDalDocumento)
        Me.GroupBox5.Controls.Add(Me.LabelNumeroDocumento)
        Me.GroupBox5.Controls.Add(Me.NumeroDocumento)
        Me.GroupBox5.Controls.Add(Me.Al)
        Me.GroupBox5.Controls.Add(Me.Dal)
        Me.GroupBox5.Controls.Add(Me.CodiceDocumento)
        Me.GroupBox5.Controls.Add(Me.ResetDate)
        Me.GroupBox5.Controls.Add(Me.Doc)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox5.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(277, 57)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'TipoDocumento
        '
        Me.TipoDocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TipoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumento.FormattingEnabled = True
        Me.TipoDocumento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TipoDocumento.ItemHeight = 15
        Me.TipoDocumento.Location = New System.Drawing.Point(94, 119)
        Me.TipoDocumento.MaxDropDownItems = 30
        Me.TipoDocumento.Name = "TipoDocumento"
        Me.TipoDocumento.Size = New System.Drawing.Size(78, 23)
        Me.TipoDocumento.TabIndex = 274
        Me.TipoDocumento.TabStop = False
        Me.TipoDocumento.Visible = False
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
        'CodiceDocumento
        '
        Me.CodiceDocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodiceDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumento.FormattingEnabled = True
        Me.CodiceDocumento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceDocumento.ItemHeight = 15
        Me.CodiceDocumento.Location = New System.Drawing.Point(10, 120)
        Me.CodiceDocumento.MaxDropDownItems = 30
        Me.CodiceDocumento.Name = "CodiceDocumento"
        Me.CodiceDocumento.Size = New System.Drawing.Size(78, 23)
        Me.CodiceDocumento.TabIndex = 0
        Me.CodiceDocumento.TabStop = False
        Me.CodiceDocumento.Visible = False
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
        'Doc
        '
        Me.Doc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Doc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Doc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Doc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Doc.FormattingEnabled = True
        Me.Doc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Doc.IntegralHeight = False
        Me.Doc.ItemHeight = 15
        Me.Doc.Location = New System.Drawing.Point(2, 9)
        Me.Doc.MaxDropDownItems = 15
        Me.Doc.Name = "Doc"
        Me.Doc.Size = New System.Drawing.Size(273, 23)
        Me.Doc.TabIndex = 0
        Me.Doc.TabStop = False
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
        'ResetRagioneSociale
        '
        Me.ResetRagioneSociale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetRagioneSociale.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetRagioneSociale.Image = CType(resources.GetObject("ResetRagioneSociale.Image"), System.Drawing.Image)
        Me.ResetRagioneSociale.Location = New System.Drawing.Point(252, 71)
        Me.ResetRagioneSociale.Name = "ResetRagioneSociale"
        Me.ResetRagioneSociale.Size = New System.Drawing.Size(24, 25)
        Me.ResetRagioneSociale.TabIndex = 144
        Me.ResetRagioneSociale.TabStop = False
        Me.ResetRagioneSociale.UseVisualStyleBackColor = True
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
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(124, 10)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.IndiceAnagrafica.TabIndex = 140
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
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
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Indice.Location = New System.Drawing.Point(822, 285)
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
        Me.Griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle94.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle94.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle94.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle94.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle94.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle94.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle94
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 9)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(972, 588)
        Me.Griglia.TabIndex = 147
        Me.Griglia.TabStop = False
        '
        'LabelNumeroDocumenti
        '
        Me.LabelNumeroDocumenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNumeroDocumenti.BackColor = System.Drawing.Color.White
        Me.LabelNumeroDocumenti.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroDocumenti.ForeColor = System.Drawing.Color.Gray
        Me.LabelNumeroDocumenti.Location = New System.Drawing.Point(313, 12)
        Me.LabelNumeroDocumenti.Name = "LabelNumeroDocumenti"
        Me.LabelNumeroDocumenti.Size = New System.Drawing.Size(330, 15)
        Me.LabelNumeroDocumenti.TabIndex = 180
        Me.LabelNumeroDocumenti.Text = "Numero documenti"
        Me.LabelNumeroDocumenti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CercaAnagrafica)
        Me.GroupBox3.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox3.Controls.Add(Me.LabelAltro)
        Me.GroupBox3.Controls.Add(Me.Altro)
        Me.GroupBox3.Controls.Add(Me.LabelCodiceFiscale)
        Me.GroupBox3.Controls.Add(Me.LabelPartitaIva)
        Me.GroupBox3.Controls.Add(Me.LabelRagioneSociale)
        Me.GroupBox3.Controls.Add(Me.LabelCodice)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.CodiceFiscale)
        Me.GroupBox3.Controls.Add(Me.RagioneSociale)
        Me.GroupBox3.Controls.Add(Me.PartitaIva)
        Me.GroupBox3.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBox3.Controls.Add(Me.ResetRagioneSociale)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 105)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(277, 98)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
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
        Me.CercaAnagrafica.TabIndex = 357
        Me.CercaAnagrafica.TabStop = False
        Me.CercaAnagrafica.UseVisualStyleBackColor = True
        '
        'LabelAltro
        '
        Me.LabelAltro.BackColor = System.Drawing.Color.White
        Me.LabelAltro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAltro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAltro.ForeColor = System.Drawing.Color.Silver
        Me.LabelAltro.Location = New System.Drawing.Point(3, 73)
        Me.LabelAltro.Name = "LabelAltro"
        Me.LabelAltro.Size = New System.Drawing.Size(230, 21)
        Me.LabelAltro.TabIndex = 272
        Me.LabelAltro.Text = "Altro ..."
        Me.LabelAltro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Altro
        '
        Me.Altro.BackColor = System.Drawing.Color.White
        Me.Altro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altro.FormattingEnabled = True
        Me.Altro.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Altro.IntegralHeight = False
        Me.Altro.ItemHeight = 15
        Me.Altro.Location = New System.Drawing.Point(2, 72)
        Me.Altro.MaxLength = 255
        Me.Altro.Name = "Altro"
        Me.Altro.Size = New System.Drawing.Size(250, 23)
        Me.Altro.TabIndex = 271
        '
        'LabelCodiceFiscale
        '
        Me.LabelCodiceFiscale.BackColor = System.Drawing.Color.White
        Me.LabelCodiceFiscale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceFiscale.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceFiscale.Location = New System.Drawing.Point(119, 51)
        Me.LabelCodiceFiscale.Name = "LabelCodiceFiscale"
        Me.LabelCodiceFiscale.Size = New System.Drawing.Size(155, 18)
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
        Me.LabelRagioneSociale.Size = New System.Drawing.Size(186, 21)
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
        Me.Label2.Text = "Cliente / Fornitore"
        '
        'CodiceFiscale
        '
        Me.CodiceFiscale.BackColor = System.Drawing.Color.White
        Me.CodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFiscale.Location = New System.Drawing.Point(117, 50)
        Me.CodiceFiscale.Name = "CodiceFiscale"
        Me.CodiceFiscale.Size = New System.Drawing.Size(158, 21)
        Me.CodiceFiscale.TabIndex = 3
        '
        'NumeroRiferimento
        '
        Me.NumeroRiferimento.BackColor = System.Drawing.Color.White
        Me.NumeroRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroRiferimento.Location = New System.Drawing.Point(2, 48)
        Me.NumeroRiferimento.Name = "NumeroRiferimento"
        Me.NumeroRiferimento.Size = New System.Drawing.Size(75, 21)
        Me.NumeroRiferimento.TabIndex = 1
        Me.NumeroRiferimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Riferimento
        '
        Me.Riferimento.BackColor = System.Drawing.Color.White
        Me.Riferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riferimento.Location = New System.Drawing.Point(2, 26)
        Me.Riferimento.Name = "Riferimento"
        Me.Riferimento.Size = New System.Drawing.Size(227, 21)
        Me.Riferimento.TabIndex = 0
        '
        'DalRiferimento
        '
        Me.DalRiferimento.BackColor = System.Drawing.Color.White
        Me.DalRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DalRiferimento.Location = New System.Drawing.Point(78, 48)
        Me.DalRiferimento.Name = "DalRiferimento"
        Me.DalRiferimento.Size = New System.Drawing.Size(98, 21)
        Me.DalRiferimento.TabIndex = 2
        Me.DalRiferimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResetRiferimento
        '
        Me.ResetRiferimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetRiferimento.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetRiferimento.Image = CType(resources.GetObject("ResetRiferimento.Image"), System.Drawing.Image)
        Me.ResetRiferimento.Location = New System.Drawing.Point(252, 25)
        Me.ResetRiferimento.Name = "ResetRiferimento"
        Me.ResetRiferimento.Size = New System.Drawing.Size(24, 23)
        Me.ResetRiferimento.TabIndex = 143
        Me.ResetRiferimento.TabStop = False
        Me.ResetRiferimento.UseVisualStyleBackColor = True
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'GroupBoxAgente
        '
        Me.GroupBoxAgente.Controls.Add(Me.PercentualeProvvigioneAgente)
        Me.GroupBoxAgente.Controls.Add(Me.CodiceAgente)
        Me.GroupBoxAgente.Controls.Add(Me.Agente)
        Me.GroupBoxAgente.Controls.Add(Me.Label15)
        Me.GroupBoxAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxAgente.Location = New System.Drawing.Point(4, 538)
        Me.GroupBoxAgente.Name = "GroupBoxAgente"
        Me.GroupBoxAgente.Size = New System.Drawing.Size(277, 52)
        Me.GroupBoxAgente.TabIndex = 9
        Me.GroupBoxAgente.TabStop = False
        '
        'PercentualeProvvigioneAgente
        '
        Me.PercentualeProvvigioneAgente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercentualeProvvigioneAgente.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PercentualeProvvigioneAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeProvvigioneAgente.ForeColor = System.Drawing.Color.DimGray
        Me.PercentualeProvvigioneAgente.Location = New System.Drawing.Point(171, 11)
        Me.PercentualeProvvigioneAgente.Name = "PercentualeProvvigioneAgente"
        Me.PercentualeProvvigioneAgente.Size = New System.Drawing.Size(99, 12)
        Me.PercentualeProvvigioneAgente.TabIndex = 196
        Me.PercentualeProvvigioneAgente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CodiceAgente
        '
        Me.CodiceAgente.BackColor = System.Drawing.Color.White
        Me.CodiceAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceAgente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceAgente.Enabled = False
        Me.CodiceAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAgente.FormattingEnabled = True
        Me.CodiceAgente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceAgente.IntegralHeight = False
        Me.CodiceAgente.ItemHeight = 15
        Me.CodiceAgente.Location = New System.Drawing.Point(2, 26)
        Me.CodiceAgente.MaxLength = 255
        Me.CodiceAgente.Name = "CodiceAgente"
        Me.CodiceAgente.Size = New System.Drawing.Size(58, 23)
        Me.CodiceAgente.TabIndex = 194
        Me.CodiceAgente.TabStop = False
        '
        'Agente
        '
        Me.Agente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Agente.BackColor = System.Drawing.Color.White
        Me.Agente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Agente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Agente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agente.FormattingEnabled = True
        Me.Agente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Agente.IntegralHeight = False
        Me.Agente.ItemHeight = 15
        Me.Agente.Location = New System.Drawing.Point(61, 26)
        Me.Agente.MaxLength = 255
        Me.Agente.Name = "Agente"
        Me.Agente.Size = New System.Drawing.Size(214, 23)
        Me.Agente.TabIndex = 2
        Me.Agente.TabStop = False
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Location = New System.Drawing.Point(2, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(273, 16)
        Me.Label15.TabIndex = 264
        Me.Label15.Text = "Agente"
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
        'RagioneSocialeDestinazione
        '
        Me.RagioneSocialeDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RagioneSocialeDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeDestinazione.Location = New System.Drawing.Point(72, 26)
        Me.RagioneSocialeDestinazione.MaxLength = 255
        Me.RagioneSocialeDestinazione.Name = "RagioneSocialeDestinazione"
        Me.RagioneSocialeDestinazione.Size = New System.Drawing.Size(157, 21)
        Me.RagioneSocialeDestinazione.TabIndex = 0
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CercaDestinazione)
        Me.GroupBox4.Controls.Add(Me.LabelCodiceDestinazione)
        Me.GroupBox4.Controls.Add(Me.CodiceDestinazione)
        Me.GroupBox4.Controls.Add(Me.LabelCausale)
        Me.GroupBox4.Controls.Add(Me.Causale)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.LabelTelefonoDestinazione)
        Me.GroupBox4.Controls.Add(Me.LabelStatoDestinazione)
        Me.GroupBox4.Controls.Add(Me.LabelDestinazione)
        Me.GroupBox4.Controls.Add(Me.LabelProvinciaDestinazione)
        Me.GroupBox4.Controls.Add(Me.RagioneSocialeDestinazione)
        Me.GroupBox4.Controls.Add(Me.LabelComuneDestinazione)
        Me.GroupBox4.Controls.Add(Me.LabelCapDestinazione)
        Me.GroupBox4.Controls.Add(Me.ResetDestinazione)
        Me.GroupBox4.Controls.Add(Me.ProvinciaDestinazione)
        Me.GroupBox4.Controls.Add(Me.LabelIndirizzoDestinazione)
        Me.GroupBox4.Controls.Add(Me.IndirizzoDestinazione)
        Me.GroupBox4.Controls.Add(Me.ComuneDestinazione)
        Me.GroupBox4.Controls.Add(Me.CapDestinazione)
        Me.GroupBox4.Controls.Add(Me.StatoDestinazione)
        Me.GroupBox4.Controls.Add(Me.TelefonoDestinazione)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(4, 332)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(277, 140)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        '
        'CercaDestinazione
        '
        Me.CercaDestinazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CercaDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaDestinazione.ForeColor = System.Drawing.Color.Black
        Me.CercaDestinazione.Image = CType(resources.GetObject("CercaDestinazione.Image"), System.Drawing.Image)
        Me.CercaDestinazione.Location = New System.Drawing.Point(229, 25)
        Me.CercaDestinazione.Name = "CercaDestinazione"
        Me.CercaDestinazione.Size = New System.Drawing.Size(24, 23)
        Me.CercaDestinazione.TabIndex = 360
        Me.CercaDestinazione.TabStop = False
        Me.CercaDestinazione.UseVisualStyleBackColor = True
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
        Me.LabelCodiceDestinazione.TabIndex = 273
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
        'LabelCausale
        '
        Me.LabelCausale.BackColor = System.Drawing.Color.White
        Me.LabelCausale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCausale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCausale.ForeColor = System.Drawing.Color.Silver
        Me.LabelCausale.Location = New System.Drawing.Point(3, 115)
        Me.LabelCausale.Name = "LabelCausale"
        Me.LabelCausale.Size = New System.Drawing.Size(253, 21)
        Me.LabelCausale.TabIndex = 271
        Me.LabelCausale.Text = "Causale ..."
        Me.LabelCausale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Causale
        '
        Me.Causale.BackColor = System.Drawing.Color.White
        Me.Causale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Causale.FormattingEnabled = True
        Me.Causale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Causale.IntegralHeight = False
        Me.Causale.ItemHeight = 15
        Me.Causale.Location = New System.Drawing.Point(2, 114)
        Me.Causale.MaxLength = 255
        Me.Causale.Name = "Causale"
        Me.Causale.Size = New System.Drawing.Size(273, 23)
        Me.Causale.TabIndex = 270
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
        Me.Label7.Text = "Destinazione"
        '
        'LabelTelefonoDestinazione
        '
        Me.LabelTelefonoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelTelefonoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelTelefonoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTelefonoDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelTelefonoDestinazione.Location = New System.Drawing.Point(143, 93)
        Me.LabelTelefonoDestinazione.Name = "LabelTelefonoDestinazione"
        Me.LabelTelefonoDestinazione.Size = New System.Drawing.Size(129, 18)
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
        Me.LabelDestinazione.Location = New System.Drawing.Point(73, 27)
        Me.LabelDestinazione.Name = "LabelDestinazione"
        Me.LabelDestinazione.Size = New System.Drawing.Size(150, 18)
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
        'LabelIndirizzoDestinazione
        '
        Me.LabelIndirizzoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelIndirizzoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIndirizzoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndirizzoDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelIndirizzoDestinazione.Location = New System.Drawing.Point(4, 49)
        Me.LabelIndirizzoDestinazione.Name = "LabelIndirizzoDestinazione"
        Me.LabelIndirizzoDestinazione.Size = New System.Drawing.Size(264, 18)
        Me.LabelIndirizzoDestinazione.TabIndex = 229
        Me.LabelIndirizzoDestinazione.Text = "Indirizzo ..."
        Me.LabelIndirizzoDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CercaRiferimento)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.LabelAlRiferimento)
        Me.GroupBox6.Controls.Add(Me.LabelDalRiferimento)
        Me.GroupBox6.Controls.Add(Me.LabelNumeroRiferimento)
        Me.GroupBox6.Controls.Add(Me.LabelRiferimento)
        Me.GroupBox6.Controls.Add(Me.AlRiferimento)
        Me.GroupBox6.Controls.Add(Me.NumeroRiferimento)
        Me.GroupBox6.Controls.Add(Me.Riferimento)
        Me.GroupBox6.Controls.Add(Me.DalRiferimento)
        Me.GroupBox6.Controls.Add(Me.ResetRiferimento)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(4, 265)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(277, 72)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        '
        'CercaRiferimento
        '
        Me.CercaRiferimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CercaRiferimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaRiferimento.ForeColor = System.Drawing.Color.Black
        Me.CercaRiferimento.Image = CType(resources.GetObject("CercaRiferimento.Image"), System.Drawing.Image)
        Me.CercaRiferimento.Location = New System.Drawing.Point(229, 25)
        Me.CercaRiferimento.Name = "CercaRiferimento"
        Me.CercaRiferimento.Size = New System.Drawing.Size(24, 23)
        Me.CercaRiferimento.TabIndex = 359
        Me.CercaRiferimento.TabStop = False
        Me.CercaRiferimento.UseVisualStyleBackColor = True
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
        Me.Label8.TabIndex = 271
        Me.Label8.Text = "Riferimento"
        '
        'LabelAlRiferimento
        '
        Me.LabelAlRiferimento.BackColor = System.Drawing.Color.White
        Me.LabelAlRiferimento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAlRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlRiferimento.ForeColor = System.Drawing.Color.Silver
        Me.LabelAlRiferimento.Location = New System.Drawing.Point(179, 49)
        Me.LabelAlRiferimento.Name = "LabelAlRiferimento"
        Me.LabelAlRiferimento.Size = New System.Drawing.Size(95, 18)
        Me.LabelAlRiferimento.TabIndex = 270
        Me.LabelAlRiferimento.Text = "Al ..."
        Me.LabelAlRiferimento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDalRiferimento
        '
        Me.LabelDalRiferimento.BackColor = System.Drawing.Color.White
        Me.LabelDalRiferimento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDalRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDalRiferimento.ForeColor = System.Drawing.Color.Silver
        Me.LabelDalRiferimento.Location = New System.Drawing.Point(80, 49)
        Me.LabelDalRiferimento.Name = "LabelDalRiferimento"
        Me.LabelDalRiferimento.Size = New System.Drawing.Size(95, 18)
        Me.LabelDalRiferimento.TabIndex = 269
        Me.LabelDalRiferimento.Text = "Dal ..."
        Me.LabelDalRiferimento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNumeroRiferimento
        '
        Me.LabelNumeroRiferimento.BackColor = System.Drawing.Color.White
        Me.LabelNumeroRiferimento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNumeroRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroRiferimento.ForeColor = System.Drawing.Color.Silver
        Me.LabelNumeroRiferimento.Location = New System.Drawing.Point(5, 49)
        Me.LabelNumeroRiferimento.Name = "LabelNumeroRiferimento"
        Me.LabelNumeroRiferimento.Size = New System.Drawing.Size(69, 18)
        Me.LabelNumeroRiferimento.TabIndex = 268
        Me.LabelNumeroRiferimento.Text = "N° ..."
        Me.LabelNumeroRiferimento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRiferimento
        '
        Me.LabelRiferimento.BackColor = System.Drawing.Color.White
        Me.LabelRiferimento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRiferimento.ForeColor = System.Drawing.Color.Silver
        Me.LabelRiferimento.Location = New System.Drawing.Point(5, 27)
        Me.LabelRiferimento.Name = "LabelRiferimento"
        Me.LabelRiferimento.Size = New System.Drawing.Size(218, 18)
        Me.LabelRiferimento.TabIndex = 267
        Me.LabelRiferimento.Text = "Documento di Riferimento ..."
        Me.LabelRiferimento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AlRiferimento
        '
        Me.AlRiferimento.BackColor = System.Drawing.Color.White
        Me.AlRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AlRiferimento.Location = New System.Drawing.Point(177, 48)
        Me.AlRiferimento.Name = "AlRiferimento"
        Me.AlRiferimento.Size = New System.Drawing.Size(98, 21)
        Me.AlRiferimento.TabIndex = 3
        Me.AlRiferimento.TabStop = False
        Me.AlRiferimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CodiceBanca
        '
        Me.CodiceBanca.BackColor = System.Drawing.Color.White
        Me.CodiceBanca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceBanca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceBanca.Enabled = False
        Me.CodiceBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceBanca.FormattingEnabled = True
        Me.CodiceBanca.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceBanca.IntegralHeight = False
        Me.CodiceBanca.ItemHeight = 15
        Me.CodiceBanca.Location = New System.Drawing.Point(2, 50)
        Me.CodiceBanca.MaxLength = 255
        Me.CodiceBanca.Name = "CodiceBanca"
        Me.CodiceBanca.Size = New System.Drawing.Size(58, 23)
        Me.CodiceBanca.TabIndex = 262
        Me.CodiceBanca.TabStop = False
        '
        'Banca
        '
        Me.Banca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Banca.BackColor = System.Drawing.Color.White
        Me.Banca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Banca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Banca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Banca.FormattingEnabled = True
        Me.Banca.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Banca.IntegralHeight = False
        Me.Banca.ItemHeight = 15
        Me.Banca.Location = New System.Drawing.Point(61, 50)
        Me.Banca.MaxLength = 255
        Me.Banca.Name = "Banca"
        Me.Banca.Size = New System.Drawing.Size(214, 23)
        Me.Banca.TabIndex = 263
        Me.Banca.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CercaRigheDocumento)
        Me.GroupBox1.Controls.Add(Me.ResetCorpoDocumento)
        Me.GroupBox1.Controls.Add(Me.LabelDescrizioneArticolo)
        Me.GroupBox1.Controls.Add(Me.LabelCodiceArticolo)
        Me.GroupBox1.Controls.Add(Me.DescrizioneArticolo)
        Me.GroupBox1.Controls.Add(Me.CodiceArticolo)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 198)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(277, 72)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'CercaRigheDocumento
        '
        Me.CercaRigheDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CercaRigheDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaRigheDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaRigheDocumento.ForeColor = System.Drawing.Color.Black
        Me.CercaRigheDocumento.Image = CType(resources.GetObject("CercaRigheDocumento.Image"), System.Drawing.Image)
        Me.CercaRigheDocumento.Location = New System.Drawing.Point(229, 25)
        Me.CercaRigheDocumento.Name = "CercaRigheDocumento"
        Me.CercaRigheDocumento.Size = New System.Drawing.Size(24, 23)
        Me.CercaRigheDocumento.TabIndex = 358
        Me.CercaRigheDocumento.TabStop = False
        Me.CercaRigheDocumento.UseVisualStyleBackColor = True
        '
        'ResetCorpoDocumento
        '
        Me.ResetCorpoDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCorpoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCorpoDocumento.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCorpoDocumento.Image = CType(resources.GetObject("ResetCorpoDocumento.Image"), System.Drawing.Image)
        Me.ResetCorpoDocumento.Location = New System.Drawing.Point(252, 25)
        Me.ResetCorpoDocumento.Name = "ResetCorpoDocumento"
        Me.ResetCorpoDocumento.Size = New System.Drawing.Size(24, 23)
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
        Me.LabelDescrizioneArticolo.Size = New System.Drawing.Size(269, 18)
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
        Me.LabelCodiceArticolo.Size = New System.Drawing.Size(224, 18)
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
        Me.CodiceArticolo.Size = New System.Drawing.Size(227, 21)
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
        Me.Label9.Text = "Righe Documento"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Banca)
        Me.GroupBox7.Controls.Add(Me.CodiceBanca)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.CodicePagamento)
        Me.GroupBox7.Controls.Add(Me.Pagamento)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox7.Location = New System.Drawing.Point(4, 467)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(277, 76)
        Me.GroupBox7.TabIndex = 7
        Me.GroupBox7.TabStop = False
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
        Me.Label6.Size = New System.Drawing.Size(273, 16)
        Me.Label6.TabIndex = 267
        Me.Label6.Text = "Pagamento / Banca"
        '
        'CodicePagamento
        '
        Me.CodicePagamento.BackColor = System.Drawing.Color.White
        Me.CodicePagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodicePagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodicePagamento.Enabled = False
        Me.CodicePagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamento.FormattingEnabled = True
        Me.CodicePagamento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodicePagamento.IntegralHeight = False
        Me.CodicePagamento.ItemHeight = 15
        Me.CodicePagamento.Location = New System.Drawing.Point(2, 26)
        Me.CodicePagamento.MaxLength = 255
        Me.CodicePagamento.Name = "CodicePagamento"
        Me.CodicePagamento.Size = New System.Drawing.Size(58, 23)
        Me.CodicePagamento.TabIndex = 266
        Me.CodicePagamento.TabStop = False
        '
        'Pagamento
        '
        Me.Pagamento.BackColor = System.Drawing.Color.White
        Me.Pagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagamento.FormattingEnabled = True
        Me.Pagamento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pagamento.IntegralHeight = False
        Me.Pagamento.ItemHeight = 15
        Me.Pagamento.Location = New System.Drawing.Point(61, 26)
        Me.Pagamento.MaxLength = 255
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.Size = New System.Drawing.Size(214, 23)
        Me.Pagamento.TabIndex = 265
        Me.Pagamento.TabStop = False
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
        Me.MenuStrip2.TabIndex = 281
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
        Me.Esporta.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EsportazioneStandard, Me.EsportazioneDatiAccompagnatori})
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
        'EsportazioneStandard
        '
        Me.EsportazioneStandard.Name = "EsportazioneStandard"
        Me.EsportazioneStandard.Size = New System.Drawing.Size(199, 22)
        Me.EsportazioneStandard.Text = "... Standard"
        '
        'EsportazioneDatiAccompagnatori
        '
        Me.EsportazioneDatiAccompagnatori.Name = "EsportazioneDatiAccompagnatori"
        Me.EsportazioneDatiAccompagnatori.Size = New System.Drawing.Size(199, 22)
        Me.EsportazioneDatiAccompagnatori.Text = "... Dati Accompagnatori"
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(819, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(383, 43)
        Me.LabelMenuTitolo.TabIndex = 294
        Me.LabelMenuTitolo.Text = "» elenco documenti ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1266, 6)
        Me.ProgressBarMenu.TabIndex = 295
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label3)
        Me.GroupBox9.Controls.Add(Me.ComboRiferimentoDocumento)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox9.Location = New System.Drawing.Point(4, 584)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(277, 52)
        Me.GroupBox9.TabIndex = 10
        Me.GroupBox9.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(171, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 12)
        Me.Label3.TabIndex = 196
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboRiferimentoDocumento
        '
        Me.ComboRiferimentoDocumento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboRiferimentoDocumento.BackColor = System.Drawing.Color.White
        Me.ComboRiferimentoDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboRiferimentoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboRiferimentoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboRiferimentoDocumento.FormattingEnabled = True
        Me.ComboRiferimentoDocumento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ComboRiferimentoDocumento.IntegralHeight = False
        Me.ComboRiferimentoDocumento.ItemHeight = 15
        Me.ComboRiferimentoDocumento.Location = New System.Drawing.Point(2, 26)
        Me.ComboRiferimentoDocumento.MaxLength = 255
        Me.ComboRiferimentoDocumento.Name = "ComboRiferimentoDocumento"
        Me.ComboRiferimentoDocumento.Size = New System.Drawing.Size(273, 23)
        Me.ComboRiferimentoDocumento.TabIndex = 2
        Me.ComboRiferimentoDocumento.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(2, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(273, 16)
        Me.Label5.TabIndex = 264
        Me.Label5.Text = "Riferimento"
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.LabelNumeroDocumenti)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox10.Location = New System.Drawing.Point(611, 649)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(649, 33)
        Me.GroupBox10.TabIndex = 297
        Me.GroupBox10.TabStop = False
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
        'SoloFatturati
        '
        Me.SoloFatturati.AutoSize = True
        Me.SoloFatturati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloFatturati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloFatturati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SoloFatturati.Location = New System.Drawing.Point(98, 10)
        Me.SoloFatturati.Name = "SoloFatturati"
        Me.SoloFatturati.Size = New System.Drawing.Size(72, 19)
        Me.SoloFatturati.TabIndex = 1
        Me.SoloFatturati.TabStop = True
        Me.SoloFatturati.Text = "Fatturati"
        Me.SoloFatturati.UseVisualStyleBackColor = True
        '
        'SoloNonFatturati
        '
        Me.SoloNonFatturati.AutoSize = True
        Me.SoloNonFatturati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloNonFatturati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloNonFatturati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SoloNonFatturati.Location = New System.Drawing.Point(222, 10)
        Me.SoloNonFatturati.Name = "SoloNonFatturati"
        Me.SoloNonFatturati.Size = New System.Drawing.Size(97, 19)
        Me.SoloNonFatturati.TabIndex = 2
        Me.SoloNonFatturati.TabStop = True
        Me.SoloNonFatturati.Text = "Non Fatturati"
        Me.SoloNonFatturati.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(189, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 15)
        Me.Label11.TabIndex = 137
        Me.Label11.Text = "/"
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
        'GroupBoxFatturato
        '
        Me.GroupBoxFatturato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxFatturato.Controls.Add(Me.Label16)
        Me.GroupBoxFatturato.Controls.Add(Me.Label11)
        Me.GroupBoxFatturato.Controls.Add(Me.SoloNonFatturati)
        Me.GroupBoxFatturato.Controls.Add(Me.SoloFatturati)
        Me.GroupBoxFatturato.Controls.Add(Me.Tutti)
        Me.GroupBoxFatturato.Enabled = False
        Me.GroupBoxFatturato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxFatturato.Location = New System.Drawing.Point(284, 649)
        Me.GroupBoxFatturato.Name = "GroupBoxFatturato"
        Me.GroupBoxFatturato.Size = New System.Drawing.Size(323, 33)
        Me.GroupBoxFatturato.TabIndex = 4
        Me.GroupBoxFatturato.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.CodiceVettore)
        Me.GroupBox2.Controls.Add(Me.Vettore)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 630)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(277, 52)
        Me.GroupBox2.TabIndex = 298
        Me.GroupBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(171, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 12)
        Me.Label1.TabIndex = 196
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CodiceVettore
        '
        Me.CodiceVettore.BackColor = System.Drawing.Color.White
        Me.CodiceVettore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceVettore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceVettore.Enabled = False
        Me.CodiceVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceVettore.FormattingEnabled = True
        Me.CodiceVettore.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceVettore.IntegralHeight = False
        Me.CodiceVettore.ItemHeight = 15
        Me.CodiceVettore.Location = New System.Drawing.Point(2, 26)
        Me.CodiceVettore.MaxLength = 255
        Me.CodiceVettore.Name = "CodiceVettore"
        Me.CodiceVettore.Size = New System.Drawing.Size(58, 23)
        Me.CodiceVettore.TabIndex = 194
        Me.CodiceVettore.TabStop = False
        '
        'Vettore
        '
        Me.Vettore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Vettore.BackColor = System.Drawing.Color.White
        Me.Vettore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Vettore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Vettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vettore.FormattingEnabled = True
        Me.Vettore.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Vettore.IntegralHeight = False
        Me.Vettore.ItemHeight = 15
        Me.Vettore.Location = New System.Drawing.Point(61, 26)
        Me.Vettore.MaxLength = 255
        Me.Vettore.Name = "Vettore"
        Me.Vettore.Size = New System.Drawing.Size(214, 23)
        Me.Vettore.TabIndex = 2
        Me.Vettore.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(2, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(273, 16)
        Me.Label4.TabIndex = 264
        Me.Label4.Text = "Vettore"
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.Indice)
        Me.GroupBox8.Controls.Add(Me.Griglia)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox8.Location = New System.Drawing.Point(284, 54)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(976, 599)
        Me.GroupBox8.TabIndex = 299
        Me.GroupBox8.TabStop = False
        '
        'F_ElencoDocumenti
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBoxAgente)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBoxFatturato)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_ElencoDocumenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Documenti"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBoxAgente.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBoxFatturato.ResumeLayout(False)
        Me.GroupBoxFatturato.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
