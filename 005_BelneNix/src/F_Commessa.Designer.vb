Partial Class F_Commessa
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Commessa))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ResetCampiCommessa = New System.Windows.Forms.Button()
        Me.IndiceCommessa = New System.Windows.Forms.ComboBox()
        Me.AnnotazioniCommessa = New System.Windows.Forms.TextBox()
        Me.DescrizioneCommessa = New System.Windows.Forms.ComboBox()
        Me.CodiceCommessa = New System.Windows.Forms.TextBox()
        Me.GrigliaTempDocumenti = New System.Windows.Forms.DataGridView()
        Me.GrigliaTempScadenze = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ResetSituazioneAl = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SituazioneAl = New System.Windows.Forms.TextBox()
        Me.LabelAnnotazioni = New System.Windows.Forms.Label()
        Me.LabelCodice = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GrigliaDocumenti = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SaldaPiùScadenze = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GrigliaScadenzeSaldate = New System.Windows.Forms.DataGridView()
        Me.GrigliaScadenzeDaSaldare = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GrigliaArticoli = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SoloArticoliMovimentati = New System.Windows.Forms.RadioButton()
        Me.TuttiArticoli = New System.Windows.Forms.RadioButton()
        Me.GroupBoxRaggruppaPerCodice = New System.Windows.Forms.GroupBox()
        Me.ResetCodiceArticolo = New System.Windows.Forms.Button()
        Me.CercaArticolo = New System.Windows.Forms.Button()
        Me.CodiceArticolo = New System.Windows.Forms.TextBox()
        Me.RaggruppaPerCodice = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SoloArticoli = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SoloDocumentiCheNonCreanoCreditoDebito = New System.Windows.Forms.RadioButton()
        Me.TuttiDocumenti = New System.Windows.Forms.RadioButton()
        Me.SoloDocumentiCheCreanoCreditoDebito = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GrigliaTempArticoli = New System.Windows.Forms.DataGridView()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Stampa = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.StampaArticoli = New System.Windows.Forms.CheckBox()
        Me.StampaDocumenti = New System.Windows.Forms.CheckBox()
        Me.StampaScadenzeDaSaldare = New System.Windows.Forms.CheckBox()
        Me.StampaScadenzeSaldate = New System.Windows.Forms.CheckBox()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Allegati = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImmagineAllegati1 = New System.Windows.Forms.PictureBox()
        Me.ImmagineAllegati = New System.Windows.Forms.PictureBox()
        CType(Me.GrigliaTempDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaTempScadenze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrigliaDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GrigliaScadenzeSaldate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaScadenzeDaSaldare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.GrigliaArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBoxRaggruppaPerCodice.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.GrigliaTempArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        CType(Me.ImmagineAllegati1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ResetCampiCommessa
        '
        Me.ResetCampiCommessa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiCommessa.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiCommessa.Image = CType(resources.GetObject("ResetCampiCommessa.Image"), System.Drawing.Image)
        Me.ResetCampiCommessa.Location = New System.Drawing.Point(358, 47)
        Me.ResetCampiCommessa.Name = "ResetCampiCommessa"
        Me.ResetCampiCommessa.Size = New System.Drawing.Size(25, 25)
        Me.ResetCampiCommessa.TabIndex = 134
        Me.ResetCampiCommessa.TabStop = False
        Me.ResetCampiCommessa.UseVisualStyleBackColor = True
        '
        'IndiceCommessa
        '
        Me.IndiceCommessa.BackColor = System.Drawing.Color.Red
        Me.IndiceCommessa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IndiceCommessa.FormattingEnabled = True
        Me.IndiceCommessa.Location = New System.Drawing.Point(94, 26)
        Me.IndiceCommessa.Name = "IndiceCommessa"
        Me.IndiceCommessa.Size = New System.Drawing.Size(48, 21)
        Me.IndiceCommessa.TabIndex = 132
        Me.IndiceCommessa.TabStop = False
        Me.IndiceCommessa.Visible = False
        '
        'AnnotazioniCommessa
        '
        Me.AnnotazioniCommessa.BackColor = System.Drawing.Color.White
        Me.AnnotazioniCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnotazioniCommessa.Location = New System.Drawing.Point(2, 72)
        Me.AnnotazioniCommessa.MaxLength = 255
        Me.AnnotazioniCommessa.Multiline = True
        Me.AnnotazioniCommessa.Name = "AnnotazioniCommessa"
        Me.AnnotazioniCommessa.ReadOnly = True
        Me.AnnotazioniCommessa.Size = New System.Drawing.Size(380, 40)
        Me.AnnotazioniCommessa.TabIndex = 130
        '
        'DescrizioneCommessa
        '
        Me.DescrizioneCommessa.BackColor = System.Drawing.Color.White
        Me.DescrizioneCommessa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DescrizioneCommessa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DescrizioneCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneCommessa.FormattingEnabled = True
        Me.DescrizioneCommessa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescrizioneCommessa.IntegralHeight = False
        Me.DescrizioneCommessa.ItemHeight = 15
        Me.DescrizioneCommessa.Location = New System.Drawing.Point(2, 48)
        Me.DescrizioneCommessa.MaxLength = 255
        Me.DescrizioneCommessa.Name = "DescrizioneCommessa"
        Me.DescrizioneCommessa.Size = New System.Drawing.Size(356, 23)
        Me.DescrizioneCommessa.TabIndex = 127
        '
        'CodiceCommessa
        '
        Me.CodiceCommessa.BackColor = System.Drawing.Color.White
        Me.CodiceCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCommessa.Location = New System.Drawing.Point(2, 26)
        Me.CodiceCommessa.Name = "CodiceCommessa"
        Me.CodiceCommessa.Size = New System.Drawing.Size(91, 21)
        Me.CodiceCommessa.TabIndex = 126
        '
        'GrigliaTempDocumenti
        '
        Me.GrigliaTempDocumenti.AllowUserToAddRows = False
        Me.GrigliaTempDocumenti.AllowUserToDeleteRows = False
        Me.GrigliaTempDocumenti.AllowUserToResizeColumns = False
        Me.GrigliaTempDocumenti.AllowUserToResizeRows = False
        Me.GrigliaTempDocumenti.BackgroundColor = System.Drawing.Color.LightGray
        Me.GrigliaTempDocumenti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTempDocumenti.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.GrigliaTempDocumenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTempDocumenti.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaTempDocumenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTempDocumenti.Location = New System.Drawing.Point(1369, 21)
        Me.GrigliaTempDocumenti.MultiSelect = False
        Me.GrigliaTempDocumenti.Name = "GrigliaTempDocumenti"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaTempDocumenti.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.GrigliaTempDocumenti.RowHeadersVisible = False
        Me.GrigliaTempDocumenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTempDocumenti.Size = New System.Drawing.Size(316, 178)
        Me.GrigliaTempDocumenti.TabIndex = 265
        Me.GrigliaTempDocumenti.TabStop = False
        Me.GrigliaTempDocumenti.Visible = False
        '
        'GrigliaTempScadenze
        '
        Me.GrigliaTempScadenze.AllowUserToAddRows = False
        Me.GrigliaTempScadenze.AllowUserToDeleteRows = False
        Me.GrigliaTempScadenze.AllowUserToResizeColumns = False
        Me.GrigliaTempScadenze.AllowUserToResizeRows = False
        Me.GrigliaTempScadenze.BackgroundColor = System.Drawing.Color.LightGray
        Me.GrigliaTempScadenze.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTempScadenze.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.GrigliaTempScadenze.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTempScadenze.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaTempScadenze.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTempScadenze.Location = New System.Drawing.Point(1369, 205)
        Me.GrigliaTempScadenze.MultiSelect = False
        Me.GrigliaTempScadenze.Name = "GrigliaTempScadenze"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaTempScadenze.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.GrigliaTempScadenze.RowHeadersVisible = False
        Me.GrigliaTempScadenze.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTempScadenze.Size = New System.Drawing.Size(316, 180)
        Me.GrigliaTempScadenze.TabIndex = 266
        Me.GrigliaTempScadenze.TabStop = False
        Me.GrigliaTempScadenze.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ResetSituazioneAl)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.SituazioneAl)
        Me.GroupBox1.Controls.Add(Me.LabelAnnotazioni)
        Me.GroupBox1.Controls.Add(Me.LabelCodice)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CodiceCommessa)
        Me.GroupBox1.Controls.Add(Me.DescrizioneCommessa)
        Me.GroupBox1.Controls.Add(Me.AnnotazioniCommessa)
        Me.GroupBox1.Controls.Add(Me.ResetCampiCommessa)
        Me.GroupBox1.Controls.Add(Me.IndiceCommessa)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 115)
        Me.GroupBox1.TabIndex = 267
        Me.GroupBox1.TabStop = False
        '
        'ResetSituazioneAl
        '
        Me.ResetSituazioneAl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetSituazioneAl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetSituazioneAl.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetSituazioneAl.Image = CType(resources.GetObject("ResetSituazioneAl.Image"), System.Drawing.Image)
        Me.ResetSituazioneAl.Location = New System.Drawing.Point(358, 24)
        Me.ResetSituazioneAl.Name = "ResetSituazioneAl"
        Me.ResetSituazioneAl.Size = New System.Drawing.Size(25, 23)
        Me.ResetSituazioneAl.TabIndex = 209
        Me.ResetSituazioneAl.TabStop = False
        Me.ResetSituazioneAl.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(282, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 15)
        Me.Label9.TabIndex = 208
        Me.Label9.Text = "Situazione al:"
        '
        'SituazioneAl
        '
        Me.SituazioneAl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SituazioneAl.BackColor = System.Drawing.Color.White
        Me.SituazioneAl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SituazioneAl.Location = New System.Drawing.Point(284, 25)
        Me.SituazioneAl.Name = "SituazioneAl"
        Me.SituazioneAl.Size = New System.Drawing.Size(74, 21)
        Me.SituazioneAl.TabIndex = 207
        '
        'LabelAnnotazioni
        '
        Me.LabelAnnotazioni.BackColor = System.Drawing.Color.White
        Me.LabelAnnotazioni.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAnnotazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnnotazioni.ForeColor = System.Drawing.Color.Silver
        Me.LabelAnnotazioni.Location = New System.Drawing.Point(3, 73)
        Me.LabelAnnotazioni.Name = "LabelAnnotazioni"
        Me.LabelAnnotazioni.Size = New System.Drawing.Size(375, 38)
        Me.LabelAnnotazioni.TabIndex = 206
        Me.LabelAnnotazioni.Text = "Annotazioni ..."
        '
        'LabelCodice
        '
        Me.LabelCodice.BackColor = System.Drawing.Color.White
        Me.LabelCodice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodice.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodice.Location = New System.Drawing.Point(3, 27)
        Me.LabelCodice.Name = "LabelCodice"
        Me.LabelCodice.Size = New System.Drawing.Size(89, 18)
        Me.LabelCodice.TabIndex = 205
        Me.LabelCodice.Text = "Codice ..."
        Me.LabelCodice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(2, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(380, 16)
        Me.Label2.TabIndex = 149
        Me.Label2.Text = "Selezione Commessa"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GrigliaDocumenti)
        Me.GroupBox2.Location = New System.Drawing.Point(2, -2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1242, 483)
        Me.GroupBox2.TabIndex = 268
        Me.GroupBox2.TabStop = False
        '
        'GrigliaDocumenti
        '
        Me.GrigliaDocumenti.AllowUserToAddRows = False
        Me.GrigliaDocumenti.AllowUserToDeleteRows = False
        Me.GrigliaDocumenti.AllowUserToResizeColumns = False
        Me.GrigliaDocumenti.AllowUserToResizeRows = False
        Me.GrigliaDocumenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaDocumenti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaDocumenti.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaDocumenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaDocumenti.DefaultCellStyle = DataGridViewCellStyle3
        Me.GrigliaDocumenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaDocumenti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaDocumenti.Location = New System.Drawing.Point(2, 9)
        Me.GrigliaDocumenti.Name = "GrigliaDocumenti"
        Me.GrigliaDocumenti.RowHeadersVisible = False
        Me.GrigliaDocumenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaDocumenti.Size = New System.Drawing.Size(1238, 471)
        Me.GrigliaDocumenti.TabIndex = 150
        Me.GrigliaDocumenti.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.SaldaPiùScadenze)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.GrigliaScadenzeSaldate)
        Me.GroupBox3.Controls.Add(Me.GrigliaScadenzeDaSaldare)
        Me.GroupBox3.Location = New System.Drawing.Point(2, -2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1242, 483)
        Me.GroupBox3.TabIndex = 269
        Me.GroupBox3.TabStop = False
        '
        'SaldaPiùScadenze
        '
        Me.SaldaPiùScadenze.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaldaPiùScadenze.AutoSize = True
        Me.SaldaPiùScadenze.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SaldaPiùScadenze.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SaldaPiùScadenze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaldaPiùScadenze.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SaldaPiùScadenze.Location = New System.Drawing.Point(1111, 9)
        Me.SaldaPiùScadenze.Name = "SaldaPiùScadenze"
        Me.SaldaPiùScadenze.Size = New System.Drawing.Size(127, 15)
        Me.SaldaPiùScadenze.TabIndex = 155
        Me.SaldaPiùScadenze.Text = "Salda più scadenze ..."
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(3, 251)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1238, 16)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "Scadenze Saldate"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1238, 16)
        Me.Label1.TabIndex = 153
        Me.Label1.Text = "Scadenze da Saldare ..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrigliaScadenzeSaldate
        '
        Me.GrigliaScadenzeSaldate.AllowUserToAddRows = False
        Me.GrigliaScadenzeSaldate.AllowUserToDeleteRows = False
        Me.GrigliaScadenzeSaldate.AllowUserToResizeColumns = False
        Me.GrigliaScadenzeSaldate.AllowUserToResizeRows = False
        Me.GrigliaScadenzeSaldate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaScadenzeSaldate.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaScadenzeSaldate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaScadenzeSaldate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaScadenzeSaldate.DefaultCellStyle = DataGridViewCellStyle7
        Me.GrigliaScadenzeSaldate.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaScadenzeSaldate.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaScadenzeSaldate.Location = New System.Drawing.Point(2, 269)
        Me.GrigliaScadenzeSaldate.Name = "GrigliaScadenzeSaldate"
        Me.GrigliaScadenzeSaldate.RowHeadersVisible = False
        Me.GrigliaScadenzeSaldate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaScadenzeSaldate.Size = New System.Drawing.Size(1238, 211)
        Me.GrigliaScadenzeSaldate.TabIndex = 152
        Me.GrigliaScadenzeSaldate.TabStop = False
        '
        'GrigliaScadenzeDaSaldare
        '
        Me.GrigliaScadenzeDaSaldare.AllowUserToAddRows = False
        Me.GrigliaScadenzeDaSaldare.AllowUserToDeleteRows = False
        Me.GrigliaScadenzeDaSaldare.AllowUserToResizeColumns = False
        Me.GrigliaScadenzeDaSaldare.AllowUserToResizeRows = False
        Me.GrigliaScadenzeDaSaldare.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaScadenzeDaSaldare.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaScadenzeDaSaldare.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaScadenzeDaSaldare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaScadenzeDaSaldare.DefaultCellStyle = DataGridViewCellStyle4
        Me.GrigliaScadenzeDaSaldare.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaScadenzeDaSaldare.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaScadenzeDaSaldare.Location = New System.Drawing.Point(2, 26)
        Me.GrigliaScadenzeDaSaldare.Name = "GrigliaScadenzeDaSaldare"
        Me.GrigliaScadenzeDaSaldare.RowHeadersVisible = False
        Me.GrigliaScadenzeDaSaldare.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaScadenzeDaSaldare.Size = New System.Drawing.Size(1238, 221)
        Me.GrigliaScadenzeDaSaldare.TabIndex = 151
        Me.GrigliaScadenzeDaSaldare.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.GrigliaArticoli)
        Me.GroupBox4.Location = New System.Drawing.Point(2, -2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1242, 483)
        Me.GroupBox4.TabIndex = 270
        Me.GroupBox4.TabStop = False
        '
        'GrigliaArticoli
        '
        Me.GrigliaArticoli.AllowUserToAddRows = False
        Me.GrigliaArticoli.AllowUserToDeleteRows = False
        Me.GrigliaArticoli.AllowUserToResizeColumns = False
        Me.GrigliaArticoli.AllowUserToResizeRows = False
        Me.GrigliaArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaArticoli.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaArticoli.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaArticoli.DefaultCellStyle = DataGridViewCellStyle8
        Me.GrigliaArticoli.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaArticoli.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaArticoli.Location = New System.Drawing.Point(2, 9)
        Me.GrigliaArticoli.Name = "GrigliaArticoli"
        Me.GrigliaArticoli.RowHeadersVisible = False
        Me.GrigliaArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaArticoli.Size = New System.Drawing.Size(1238, 471)
        Me.GrigliaArticoli.TabIndex = 152
        Me.GrigliaArticoli.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Location = New System.Drawing.Point(391, 54)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(560, 115)
        Me.GroupBox5.TabIndex = 271
        Me.GroupBox5.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(2, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(556, 16)
        Me.Label5.TabIndex = 149
        Me.Label5.Text = "Parametri di Selezione"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.SoloArticoliMovimentati)
        Me.GroupBox6.Controls.Add(Me.TuttiArticoli)
        Me.GroupBox6.Controls.Add(Me.GroupBoxRaggruppaPerCodice)
        Me.GroupBox6.Controls.Add(Me.SoloArticoli)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(205, 22)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(351, 89)
        Me.GroupBox6.TabIndex = 150
        Me.GroupBox6.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(2, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(347, 18)
        Me.Label8.TabIndex = 152
        Me.Label8.Text = "Prodotti"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SoloArticoliMovimentati
        '
        Me.SoloArticoliMovimentati.AutoSize = True
        Me.SoloArticoliMovimentati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloArticoliMovimentati.Location = New System.Drawing.Point(7, 30)
        Me.SoloArticoliMovimentati.Name = "SoloArticoliMovimentati"
        Me.SoloArticoliMovimentati.Size = New System.Drawing.Size(159, 19)
        Me.SoloArticoliMovimentati.TabIndex = 3
        Me.SoloArticoliMovimentati.Text = "Solo articoli movimentati"
        Me.SoloArticoliMovimentati.UseVisualStyleBackColor = True
        '
        'TuttiArticoli
        '
        Me.TuttiArticoli.AutoSize = True
        Me.TuttiArticoli.Checked = True
        Me.TuttiArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TuttiArticoli.Location = New System.Drawing.Point(7, 66)
        Me.TuttiArticoli.Name = "TuttiArticoli"
        Me.TuttiArticoli.Size = New System.Drawing.Size(48, 19)
        Me.TuttiArticoli.TabIndex = 1
        Me.TuttiArticoli.TabStop = True
        Me.TuttiArticoli.Text = "Tutti"
        Me.TuttiArticoli.UseVisualStyleBackColor = True
        '
        'GroupBoxRaggruppaPerCodice
        '
        Me.GroupBoxRaggruppaPerCodice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxRaggruppaPerCodice.Controls.Add(Me.ResetCodiceArticolo)
        Me.GroupBoxRaggruppaPerCodice.Controls.Add(Me.CercaArticolo)
        Me.GroupBoxRaggruppaPerCodice.Controls.Add(Me.CodiceArticolo)
        Me.GroupBoxRaggruppaPerCodice.Controls.Add(Me.RaggruppaPerCodice)
        Me.GroupBoxRaggruppaPerCodice.Controls.Add(Me.Label6)
        Me.GroupBoxRaggruppaPerCodice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxRaggruppaPerCodice.Location = New System.Drawing.Point(174, 26)
        Me.GroupBoxRaggruppaPerCodice.Name = "GroupBoxRaggruppaPerCodice"
        Me.GroupBoxRaggruppaPerCodice.Size = New System.Drawing.Size(172, 54)
        Me.GroupBoxRaggruppaPerCodice.TabIndex = 152
        Me.GroupBoxRaggruppaPerCodice.TabStop = False
        '
        'ResetCodiceArticolo
        '
        Me.ResetCodiceArticolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCodiceArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCodiceArticolo.Enabled = False
        Me.ResetCodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCodiceArticolo.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCodiceArticolo.Image = CType(resources.GetObject("ResetCodiceArticolo.Image"), System.Drawing.Image)
        Me.ResetCodiceArticolo.Location = New System.Drawing.Point(146, 28)
        Me.ResetCodiceArticolo.Name = "ResetCodiceArticolo"
        Me.ResetCodiceArticolo.Size = New System.Drawing.Size(25, 23)
        Me.ResetCodiceArticolo.TabIndex = 136
        Me.ResetCodiceArticolo.TabStop = False
        Me.ResetCodiceArticolo.UseVisualStyleBackColor = True
        '
        'CercaArticolo
        '
        Me.CercaArticolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CercaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaArticolo.Enabled = False
        Me.CercaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaArticolo.ForeColor = System.Drawing.SystemColors.InfoText
        Me.CercaArticolo.Image = CType(resources.GetObject("CercaArticolo.Image"), System.Drawing.Image)
        Me.CercaArticolo.Location = New System.Drawing.Point(122, 28)
        Me.CercaArticolo.Name = "CercaArticolo"
        Me.CercaArticolo.Size = New System.Drawing.Size(25, 23)
        Me.CercaArticolo.TabIndex = 135
        Me.CercaArticolo.TabStop = False
        Me.CercaArticolo.UseVisualStyleBackColor = True
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceArticolo.BackColor = System.Drawing.Color.White
        Me.CodiceArticolo.Enabled = False
        Me.CodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceArticolo.Location = New System.Drawing.Point(2, 29)
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.Size = New System.Drawing.Size(120, 21)
        Me.CodiceArticolo.TabIndex = 127
        '
        'RaggruppaPerCodice
        '
        Me.RaggruppaPerCodice.BackColor = System.Drawing.Color.Gainsboro
        Me.RaggruppaPerCodice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RaggruppaPerCodice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaggruppaPerCodice.ForeColor = System.Drawing.Color.DimGray
        Me.RaggruppaPerCodice.Location = New System.Drawing.Point(5, 9)
        Me.RaggruppaPerCodice.Name = "RaggruppaPerCodice"
        Me.RaggruppaPerCodice.Size = New System.Drawing.Size(154, 18)
        Me.RaggruppaPerCodice.TabIndex = 2
        Me.RaggruppaPerCodice.Text = "Raggruppa per Codice"
        Me.RaggruppaPerCodice.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(2, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(168, 18)
        Me.Label6.TabIndex = 150
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SoloArticoli
        '
        Me.SoloArticoli.AutoSize = True
        Me.SoloArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloArticoli.Location = New System.Drawing.Point(7, 48)
        Me.SoloArticoli.Name = "SoloArticoli"
        Me.SoloArticoli.Size = New System.Drawing.Size(89, 19)
        Me.SoloArticoli.TabIndex = 0
        Me.SoloArticoli.Text = "Solo articoli"
        Me.SoloArticoli.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.SoloDocumentiCheNonCreanoCreditoDebito)
        Me.GroupBox7.Controls.Add(Me.TuttiDocumenti)
        Me.GroupBox7.Controls.Add(Me.SoloDocumentiCheCreanoCreditoDebito)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(4, 22)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(196, 89)
        Me.GroupBox7.TabIndex = 151
        Me.GroupBox7.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(2, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 18)
        Me.Label7.TabIndex = 151
        Me.Label7.Text = "Documenti"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SoloDocumentiCheNonCreanoCreditoDebito
        '
        Me.SoloDocumentiCheNonCreanoCreditoDebito.AutoSize = True
        Me.SoloDocumentiCheNonCreanoCreditoDebito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloDocumentiCheNonCreanoCreditoDebito.Location = New System.Drawing.Point(7, 48)
        Me.SoloDocumentiCheNonCreanoCreditoDebito.Name = "SoloDocumentiCheNonCreanoCreditoDebito"
        Me.SoloDocumentiCheNonCreanoCreditoDebito.Size = New System.Drawing.Size(186, 19)
        Me.SoloDocumentiCheNonCreanoCreditoDebito.TabIndex = 4
        Me.SoloDocumentiCheNonCreanoCreditoDebito.Text = "Non creano credito e/o debito"
        Me.SoloDocumentiCheNonCreanoCreditoDebito.UseVisualStyleBackColor = True
        '
        'TuttiDocumenti
        '
        Me.TuttiDocumenti.AutoSize = True
        Me.TuttiDocumenti.Checked = True
        Me.TuttiDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TuttiDocumenti.Location = New System.Drawing.Point(7, 66)
        Me.TuttiDocumenti.Name = "TuttiDocumenti"
        Me.TuttiDocumenti.Size = New System.Drawing.Size(48, 19)
        Me.TuttiDocumenti.TabIndex = 3
        Me.TuttiDocumenti.TabStop = True
        Me.TuttiDocumenti.Text = "Tutti"
        Me.TuttiDocumenti.UseVisualStyleBackColor = True
        '
        'SoloDocumentiCheCreanoCreditoDebito
        '
        Me.SoloDocumentiCheCreanoCreditoDebito.AutoSize = True
        Me.SoloDocumentiCheCreanoCreditoDebito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloDocumentiCheCreanoCreditoDebito.Location = New System.Drawing.Point(7, 30)
        Me.SoloDocumentiCheCreanoCreditoDebito.Name = "SoloDocumentiCheCreanoCreditoDebito"
        Me.SoloDocumentiCheCreanoCreditoDebito.Size = New System.Drawing.Size(163, 19)
        Me.SoloDocumentiCheCreanoCreditoDebito.TabIndex = 2
        Me.SoloDocumentiCheCreanoCreditoDebito.Text = "Creano credito e/o debito"
        Me.SoloDocumentiCheCreanoCreditoDebito.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(4, 171)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1256, 512)
        Me.TabControl1.TabIndex = 272
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1248, 484)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "  « Documenti »  "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1248, 484)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "  « Scadenze »  "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1248, 484)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "  « Prodotti »  "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'GrigliaTempArticoli
        '
        Me.GrigliaTempArticoli.AllowUserToAddRows = False
        Me.GrigliaTempArticoli.AllowUserToDeleteRows = False
        Me.GrigliaTempArticoli.AllowUserToResizeColumns = False
        Me.GrigliaTempArticoli.AllowUserToResizeRows = False
        Me.GrigliaTempArticoli.BackgroundColor = System.Drawing.Color.LightGray
        Me.GrigliaTempArticoli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTempArticoli.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.GrigliaTempArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTempArticoli.DefaultCellStyle = DataGridViewCellStyle9
        Me.GrigliaTempArticoli.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTempArticoli.Location = New System.Drawing.Point(1369, 391)
        Me.GrigliaTempArticoli.MultiSelect = False
        Me.GrigliaTempArticoli.Name = "GrigliaTempArticoli"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaTempArticoli.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.GrigliaTempArticoli.RowHeadersVisible = False
        Me.GrigliaTempArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTempArticoli.Size = New System.Drawing.Size(316, 180)
        Me.GrigliaTempArticoli.TabIndex = 273
        Me.GrigliaTempArticoli.TabStop = False
        Me.GrigliaTempArticoli.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.Stampa)
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Location = New System.Drawing.Point(954, 54)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(305, 115)
        Me.GroupBox8.TabIndex = 274
        Me.GroupBox8.TabStop = False
        '
        'Stampa
        '
        Me.Stampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Stampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stampa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.Location = New System.Drawing.Point(169, 29)
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(130, 82)
        Me.Stampa.TabIndex = 265
        Me.Stampa.TabStop = False
        Me.Stampa.Text = "Stampa / PDF"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(2, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 16)
        Me.Label4.TabIndex = 149
        Me.Label4.Text = "Stampa"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.StampaArticoli)
        Me.GroupBox9.Controls.Add(Me.StampaDocumenti)
        Me.GroupBox9.Controls.Add(Me.StampaScadenzeDaSaldare)
        Me.GroupBox9.Controls.Add(Me.StampaScadenzeSaldate)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(5, 23)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(161, 88)
        Me.GroupBox9.TabIndex = 266
        Me.GroupBox9.TabStop = False
        '
        'StampaArticoli
        '
        Me.StampaArticoli.AutoSize = True
        Me.StampaArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaArticoli.Location = New System.Drawing.Point(5, 66)
        Me.StampaArticoli.Name = "StampaArticoli"
        Me.StampaArticoli.Size = New System.Drawing.Size(68, 19)
        Me.StampaArticoli.TabIndex = 269
        Me.StampaArticoli.Text = "Prodotti"
        Me.StampaArticoli.UseVisualStyleBackColor = True
        '
        'StampaDocumenti
        '
        Me.StampaDocumenti.AutoSize = True
        Me.StampaDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaDocumenti.Location = New System.Drawing.Point(5, 10)
        Me.StampaDocumenti.Name = "StampaDocumenti"
        Me.StampaDocumenti.Size = New System.Drawing.Size(86, 19)
        Me.StampaDocumenti.TabIndex = 266
        Me.StampaDocumenti.Text = "Documenti"
        Me.StampaDocumenti.UseVisualStyleBackColor = True
        '
        'StampaScadenzeDaSaldare
        '
        Me.StampaScadenzeDaSaldare.AutoSize = True
        Me.StampaScadenzeDaSaldare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaScadenzeDaSaldare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaScadenzeDaSaldare.Location = New System.Drawing.Point(5, 29)
        Me.StampaScadenzeDaSaldare.Name = "StampaScadenzeDaSaldare"
        Me.StampaScadenzeDaSaldare.Size = New System.Drawing.Size(142, 19)
        Me.StampaScadenzeDaSaldare.TabIndex = 267
        Me.StampaScadenzeDaSaldare.Text = "Scadenze da saldare"
        Me.StampaScadenzeDaSaldare.UseVisualStyleBackColor = True
        '
        'StampaScadenzeSaldate
        '
        Me.StampaScadenzeSaldate.AutoSize = True
        Me.StampaScadenzeSaldate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaScadenzeSaldate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaScadenzeSaldate.Location = New System.Drawing.Point(5, 48)
        Me.StampaScadenzeSaldate.Name = "StampaScadenzeSaldate"
        Me.StampaScadenzeSaldate.Size = New System.Drawing.Size(124, 19)
        Me.StampaScadenzeSaldate.TabIndex = 268
        Me.StampaScadenzeSaldate.Text = "Scadenze saldate"
        Me.StampaScadenzeSaldate.UseVisualStyleBackColor = True
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(800, 4)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(402, 43)
        Me.LabelMenuTitolo.TabIndex = 294
        Me.LabelMenuTitolo.Text = "» scheda commessa ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1266, 6)
        Me.ProgressBarMenu.TabIndex = 293
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Allegati})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 295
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
        'Allegati
        '
        Me.Allegati.AutoSize = False
        Me.Allegati.Enabled = False
        Me.Allegati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Allegati.ForeColor = System.Drawing.Color.Black
        Me.Allegati.Image = CType(resources.GetObject("Allegati.Image"), System.Drawing.Image)
        Me.Allegati.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Allegati.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Allegati.Name = "Allegati"
        Me.Allegati.Size = New System.Drawing.Size(80, 50)
        Me.Allegati.Text = "Allegati ..."
        Me.Allegati.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Allegati.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ImmagineAllegati1
        '
        Me.ImmagineAllegati1.Image = CType(resources.GetObject("ImmagineAllegati1.Image"), System.Drawing.Image)
        Me.ImmagineAllegati1.Location = New System.Drawing.Point(676, 12)
        Me.ImmagineAllegati1.Name = "ImmagineAllegati1"
        Me.ImmagineAllegati1.Size = New System.Drawing.Size(32, 32)
        Me.ImmagineAllegati1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegati1.TabIndex = 301
        Me.ImmagineAllegati1.TabStop = False
        Me.ImmagineAllegati1.Visible = False
        '
        'ImmagineAllegati
        '
        Me.ImmagineAllegati.Image = CType(resources.GetObject("ImmagineAllegati.Image"), System.Drawing.Image)
        Me.ImmagineAllegati.Location = New System.Drawing.Point(634, 12)
        Me.ImmagineAllegati.Name = "ImmagineAllegati"
        Me.ImmagineAllegati.Size = New System.Drawing.Size(32, 32)
        Me.ImmagineAllegati.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegati.TabIndex = 300
        Me.ImmagineAllegati.TabStop = False
        Me.ImmagineAllegati.Visible = False
        '
        'F_Commessa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.ImmagineAllegati1)
        Me.Controls.Add(Me.ImmagineAllegati)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GrigliaTempArticoli)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrigliaTempScadenze)
        Me.Controls.Add(Me.GrigliaTempDocumenti)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_Commessa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Commesse"
        CType(Me.GrigliaTempDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaTempScadenze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GrigliaDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.GrigliaScadenzeSaldate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaScadenzeDaSaldare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.GrigliaArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBoxRaggruppaPerCodice.ResumeLayout(False)
        Me.GroupBoxRaggruppaPerCodice.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GrigliaTempArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        CType(Me.ImmagineAllegati1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
