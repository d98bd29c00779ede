Partial Class F_SituazioneCompletaPagamentiDocumenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SituazioneCompletaPagamentiDocumenti))
        Me.GrigliaTemp = New System.Windows.Forms.DataGridView()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.ImmagineApriDoc = New System.Windows.Forms.Button()
        Me.ImmagineBianca = New System.Windows.Forms.PictureBox()
        Me.ImmagineScadenzaPagata = New System.Windows.Forms.Button()
        Me.ImmagineScadenzaNonPagata = New System.Windows.Forms.Button()
        Me.ImmagineScadenzaInsoluta = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SoloDocumentiInIngresso = New System.Windows.Forms.RadioButton()
        Me.Tutti = New System.Windows.Forms.RadioButton()
        Me.SoloDocumentiInUscita = New System.Windows.Forms.RadioButton()
        Me.Trimestre = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CodiceRagioneSociale = New System.Windows.Forms.TextBox()
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.LabelRagioneSociale = New System.Windows.Forms.Label()
        Me.RagioneSociale = New System.Windows.Forms.ComboBox()
        Me.Mese = New System.Windows.Forms.ComboBox()
        Me.Anno = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SaldatoAvere = New System.Windows.Forms.TextBox()
        Me.DaSaldareAvere = New System.Windows.Forms.TextBox()
        Me.DaSaldareDare = New System.Windows.Forms.TextBox()
        Me.SaldatoDare = New System.Windows.Forms.TextBox()
        Me.LabelAccontoVersato = New System.Windows.Forms.Label()
        Me.TotaleDare = New System.Windows.Forms.Label()
        Me.TotaleAvere = New System.Windows.Forms.Label()
        Me.LabelAvere = New System.Windows.Forms.Label()
        Me.LabelDare = New System.Windows.Forms.Label()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Mensile = New System.Windows.Forms.RadioButton()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizzaSituazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.OmettiDocumentiSaldati = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CodiceDocumento = New System.Windows.Forms.ComboBox()
        Me.Doc = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelAlDocumento = New System.Windows.Forms.Label()
        Me.LabelDalDocumento = New System.Windows.Forms.Label()
        Me.Al = New System.Windows.Forms.TextBox()
        Me.Dal = New System.Windows.Forms.TextBox()
        Me.ResetDate = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBoxAgente = New System.Windows.Forms.GroupBox()
        Me.PercentualeProvvigioneAgente = New System.Windows.Forms.Label()
        Me.CodiceAgente = New System.Windows.Forms.ComboBox()
        Me.Agente = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        CType(Me.GrigliaTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineBianca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxAgente.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrigliaTemp
        '
        Me.GrigliaTemp.AllowUserToAddRows = False
        Me.GrigliaTemp.AllowUserToDeleteRows = False
        Me.GrigliaTemp.AllowUserToResizeRows = False
        Me.GrigliaTemp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaTemp.BackgroundColor = System.Drawing.Color.LightGray
        Me.GrigliaTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTemp.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.GrigliaTemp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTemp.DefaultCellStyle = DataGridViewCellStyle13
        Me.GrigliaTemp.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTemp.Location = New System.Drawing.Point(330, 543)
        Me.GrigliaTemp.MultiSelect = False
        Me.GrigliaTemp.Name = "GrigliaTemp"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaTemp.RowHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.GrigliaTemp.RowHeadersVisible = False
        Me.GrigliaTemp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTemp.Size = New System.Drawing.Size(922, 110)
        Me.GrigliaTemp.TabIndex = 264
        Me.GrigliaTemp.TabStop = False
        Me.GrigliaTemp.Visible = False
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
        Me.Griglia.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle34
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(267, 61)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Griglia.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.RowTemplate.Height = NumeroColonnaTabellaDocumentiNettoDaPagare
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Griglia.Size = New System.Drawing.Size(992, 598)
        Me.Griglia.TabIndex = 265
        '
        'ImmagineApriDoc
        '
        Me.ImmagineApriDoc.Image = CType(resources.GetObject("ImmagineApriDoc.Image"), System.Drawing.Image)
        Me.ImmagineApriDoc.Location = New System.Drawing.Point(466, 376)
        Me.ImmagineApriDoc.Name = "ImmagineApriDoc"
        Me.ImmagineApriDoc.Size = New System.Drawing.Size(NumeroColonnaTabellaScadenzeAperta, NumeroColonnaTabellaScadenzeDare)
        Me.ImmagineApriDoc.TabIndex = 266
        Me.ImmagineApriDoc.UseVisualStyleBackColor = True
        Me.ImmagineApriDoc.Visible = False
        '
        'ImmagineBianca
        '
        Me.ImmagineBianca.Image = CType(resources.GetObject("ImmagineBianca.Image"), System.Drawing.Image)
        Me.ImmagineBianca.Location = New System.Drawing.Point(505, 376)
        Me.ImmagineBianca.Name = "ImmagineBianca"
        Me.ImmagineBianca.Size = New System.Drawing.Size(51, NumeroColonnaTabellaScadenzeDare)
        Me.ImmagineBianca.TabIndex = 267
        Me.ImmagineBianca.TabStop = False
        Me.ImmagineBianca.Visible = False
        '
        'ImmagineScadenzaPagata
        '
        Me.ImmagineScadenzaPagata.Image = CType(resources.GetObject("ImmagineScadenzaPagata.Image"), System.Drawing.Image)
        Me.ImmagineScadenzaPagata.Location = New System.Drawing.Point(562, 376)
        Me.ImmagineScadenzaPagata.Name = "ImmagineScadenzaPagata"
        Me.ImmagineScadenzaPagata.Size = New System.Drawing.Size(NumeroColonnaTabellaScadenzeAperta, NumeroColonnaTabellaScadenzeDare)
        Me.ImmagineScadenzaPagata.TabIndex = 268
        Me.ImmagineScadenzaPagata.UseVisualStyleBackColor = True
        Me.ImmagineScadenzaPagata.Visible = False
        '
        'ImmagineScadenzaNonPagata
        '
        Me.ImmagineScadenzaNonPagata.Image = CType(resources.GetObject("ImmagineScadenzaNonPagata.Image"), System.Drawing.Image)
        Me.ImmagineScadenzaNonPagata.Location = New System.Drawing.Point(601, 376)
        Me.ImmagineScadenzaNonPagata.Name = "ImmagineScadenzaNonPagata"
        Me.ImmagineScadenzaNonPagata.Size = New System.Drawing.Size(NumeroColonnaTabellaScadenzeAperta, NumeroColonnaTabellaScadenzeDare)
        Me.ImmagineScadenzaNonPagata.TabIndex = 269
        Me.ImmagineScadenzaNonPagata.UseVisualStyleBackColor = True
        Me.ImmagineScadenzaNonPagata.Visible = False
        '
        'ImmagineScadenzaInsoluta
        '
        Me.ImmagineScadenzaInsoluta.Image = CType(resources.GetObject("ImmagineScadenzaInsoluta.Image"), System.Drawing.Image)
        Me.ImmagineScadenzaInsoluta.Location = New System.Drawing.Point(640, 376)
        Me.ImmagineScadenzaInsoluta.Name = "ImmagineScadenzaInsoluta"
        Me.ImmagineScadenzaInsoluta.Size = New System.Drawing.Size(NumeroColonnaTabellaScadenzeAperta, NumeroColonnaTabellaScadenzeDare)
        Me.ImmagineScadenzaInsoluta.TabIndex = 270
        Me.ImmagineScadenzaInsoluta.UseVisualStyleBackColor = True
        Me.ImmagineScadenzaInsoluta.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(267, 659)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(992, NumeroColonnaTabellaScadenzeIndiceDocumentoAssociato)
        Me.GroupBox1.TabIndex = 271
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(945, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, NumeroColonnaTabellaDocumentiPagamento)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Insoluta"
        Me.Label4.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(633, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(103, NumeroColonnaTabellaDocumentiPagamento)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Legenda scadenze:"
        Me.Label1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(830, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(NumeroColonnaTabellaDocumentiCodiceFiscale, NumeroColonnaTabellaDocumentiCodiceFiscale)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(932, 7)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(NumeroColonnaTabellaDocumentiCodiceFiscale, NumeroColonnaTabellaDocumentiCodiceFiscale)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(844, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, NumeroColonnaTabellaDocumentiPagamento)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Da saldare"
        Me.Label3.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(743, 7)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(NumeroColonnaTabellaDocumentiCodiceFiscale, NumeroColonnaTabellaDocumentiCodiceFiscale)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(756, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, NumeroColonnaTabellaDocumentiPagamento)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Saldata"
        Me.Label2.Visible = False
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.SoloDocumentiInIngresso)
        Me.GroupBox5.Controls.Add(Me.Tutti)
        Me.GroupBox5.Controls.Add(Me.SoloDocumentiInUscita)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(259, 88)
        Me.GroupBox5.TabIndex = 270
        Me.GroupBox5.TabStop = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(2, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(255, 16)
        Me.Label11.TabIndex = 551
        Me.Label11.Text = "Tipo"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SoloDocumentiInIngresso
        '
        Me.SoloDocumentiInIngresso.AutoSize = True
        Me.SoloDocumentiInIngresso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloDocumentiInIngresso.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloDocumentiInIngresso.ForeColor = System.Drawing.Color.DimGray
        Me.SoloDocumentiInIngresso.Location = New System.Drawing.Point(6, 64)
        Me.SoloDocumentiInIngresso.Name = "SoloDocumentiInIngresso"
        Me.SoloDocumentiInIngresso.Size = New System.Drawing.Size(199, NumeroColonnaTabellaDocumentiNettoDaPagare)
        Me.SoloDocumentiInIngresso.TabIndex = 4
        Me.SoloDocumentiInIngresso.Text = "Solo documenti in ingresso"
        Me.SoloDocumentiInIngresso.UseVisualStyleBackColor = True
        '
        'Tutti
        '
        Me.Tutti.AutoSize = True
        Me.Tutti.Checked = True
        Me.Tutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tutti.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tutti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Tutti.Location = New System.Drawing.Point(6, NumeroColonnaTabellaScadenzeAvere)
        Me.Tutti.Name = "Tutti"
        Me.Tutti.Size = New System.Drawing.Size(53, NumeroColonnaTabellaDocumentiNettoDaPagare)
        Me.Tutti.TabIndex = 3
        Me.Tutti.TabStop = True
        Me.Tutti.Text = "Tutti"
        Me.Tutti.UseVisualStyleBackColor = True
        '
        'SoloDocumentiInUscita
        '
        Me.SoloDocumentiInUscita.AutoSize = True
        Me.SoloDocumentiInUscita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloDocumentiInUscita.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloDocumentiInUscita.ForeColor = System.Drawing.Color.DimGray
        Me.SoloDocumentiInUscita.Location = New System.Drawing.Point(6, 46)
        Me.SoloDocumentiInUscita.Name = "SoloDocumentiInUscita"
        Me.SoloDocumentiInUscita.Size = New System.Drawing.Size(183, NumeroColonnaTabellaDocumentiNettoDaPagare)
        Me.SoloDocumentiInUscita.TabIndex = 2
        Me.SoloDocumentiInUscita.Text = "Solo documenti in uscita"
        Me.SoloDocumentiInUscita.UseVisualStyleBackColor = True
        '
        'Trimestre
        '
        Me.Trimestre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Trimestre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Trimestre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trimestre.FormattingEnabled = True
        Me.Trimestre.IntegralHeight = False
        Me.Trimestre.Items.AddRange(New Object() {"", "1° Trimestre", "2° Trimestre", "3° Trimestre", "4° Trimestre"})
        Me.Trimestre.Location = New System.Drawing.Point(2, 50)
        Me.Trimestre.Name = "Trimestre"
        Me.Trimestre.Size = New System.Drawing.Size(255, NumeroColonnaTabellaScadenzeData)
        Me.Trimestre.TabIndex = 0
        Me.Trimestre.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.CodiceRagioneSociale)
        Me.GroupBox7.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox7.Controls.Add(Me.LabelRagioneSociale)
        Me.GroupBox7.Controls.Add(Me.RagioneSociale)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(4, 313)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(259, 52)
        Me.GroupBox7.TabIndex = 267
        Me.GroupBox7.TabStop = False
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Location = New System.Drawing.Point(2, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(255, 16)
        Me.Label19.TabIndex = 552
        Me.Label19.Text = "Cliente / Fornitore"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CodiceRagioneSociale
        '
        Me.CodiceRagioneSociale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceRagioneSociale.Location = New System.Drawing.Point(58, NumeroColonnaTabellaScadenzeDare)
        Me.CodiceRagioneSociale.Name = "CodiceRagioneSociale"
        Me.CodiceRagioneSociale.ReadOnly = True
        Me.CodiceRagioneSociale.Size = New System.Drawing.Size(91, NumeroColonnaTabellaScadenzeIndice)
        Me.CodiceRagioneSociale.TabIndex = 230
        Me.CodiceRagioneSociale.TabStop = False
        Me.CodiceRagioneSociale.Visible = False
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(147, NumeroColonnaTabellaScadenzeRiferimento)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, NumeroColonnaTabellaScadenzeData)
        Me.IndiceAnagrafica.TabIndex = 225
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'LabelRagioneSociale
        '
        Me.LabelRagioneSociale.BackColor = System.Drawing.Color.White
        Me.LabelRagioneSociale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRagioneSociale.ForeColor = System.Drawing.Color.Silver
        Me.LabelRagioneSociale.Location = New System.Drawing.Point(3, NumeroColonnaTabellaScadenzeDare)
        Me.LabelRagioneSociale.Name = "LabelRagioneSociale"
        Me.LabelRagioneSociale.Size = New System.Drawing.Size(227, NumeroColonnaTabellaScadenzeIndice)
        Me.LabelRagioneSociale.TabIndex = 553
        Me.LabelRagioneSociale.Text = "Ragione Sociale ..."
        Me.LabelRagioneSociale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.Color.White
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.ItemHeight = NumeroColonnaTabellaDocumentiDescrizioneAcconto
        Me.RagioneSociale.Location = New System.Drawing.Point(2, NumeroColonnaTabellaScadenzeRiferimento)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(255, NumeroColonnaTabellaScadenzeData)
        Me.RagioneSociale.TabIndex = 223
        '
        'Mese
        '
        Me.Mese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mese.FormattingEnabled = True
        Me.Mese.IntegralHeight = False
        Me.Mese.Items.AddRange(New Object() {"", "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.Mese.Location = New System.Drawing.Point(2, NumeroColonnaTabellaScadenzeRiferimento)
        Me.Mese.Name = "Mese"
        Me.Mese.Size = New System.Drawing.Size(157, NumeroColonnaTabellaScadenzeData)
        Me.Mese.TabIndex = 0
        Me.Mese.TabStop = False
        '
        'Anno
        '
        Me.Anno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Anno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anno.FormattingEnabled = True
        Me.Anno.IntegralHeight = False
        Me.Anno.Location = New System.Drawing.Point(160, NumeroColonnaTabellaScadenzeRiferimento)
        Me.Anno.Name = "Anno"
        Me.Anno.Size = New System.Drawing.Size(97, NumeroColonnaTabellaScadenzeData)
        Me.Anno.TabIndex = 1
        Me.Anno.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.SaldatoAvere)
        Me.GroupBox4.Controls.Add(Me.DaSaldareAvere)
        Me.GroupBox4.Controls.Add(Me.DaSaldareDare)
        Me.GroupBox4.Controls.Add(Me.SaldatoDare)
        Me.GroupBox4.Controls.Add(Me.LabelAccontoVersato)
        Me.GroupBox4.Controls.Add(Me.TotaleDare)
        Me.GroupBox4.Controls.Add(Me.TotaleAvere)
        Me.GroupBox4.Controls.Add(Me.LabelAvere)
        Me.GroupBox4.Controls.Add(Me.LabelDare)
        Me.GroupBox4.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(4, 409)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(259, 121)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(2, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(255, 16)
        Me.Label7.TabIndex = 553
        Me.Label7.Text = "Riepilogo"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1, 95)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, NumeroColonnaTabellaDocumentiDescrizioneAcconto)
        Me.Label5.TabIndex = NumeroColonnaTabellaScadenzeDescrizione255
        Me.Label5.Text = "da Saldare »"
        '
        'SaldatoAvere
        '
        Me.SaldatoAvere.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SaldatoAvere.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaldatoAvere.ForeColor = System.Drawing.Color.Gray
        Me.SaldatoAvere.Location = New System.Drawing.Point(79, 70)
        Me.SaldatoAvere.Name = "SaldatoAvere"
        Me.SaldatoAvere.ReadOnly = True
        Me.SaldatoAvere.Size = New System.Drawing.Size(86, NumeroColonnaTabellaScadenzeIndice)
        Me.SaldatoAvere.TabIndex = NumeroColonnaTabellaScadenzeData
        Me.SaldatoAvere.TabStop = False
        Me.SaldatoAvere.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DaSaldareAvere
        '
        Me.DaSaldareAvere.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DaSaldareAvere.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaSaldareAvere.ForeColor = System.Drawing.Color.Green
        Me.DaSaldareAvere.Location = New System.Drawing.Point(79, 92)
        Me.DaSaldareAvere.Name = "DaSaldareAvere"
        Me.DaSaldareAvere.ReadOnly = True
        Me.DaSaldareAvere.Size = New System.Drawing.Size(86, NumeroColonnaTabellaScadenzeIndice)
        Me.DaSaldareAvere.TabIndex = NumeroColonnaTabellaDocumentiDescrizioneAcconto
        Me.DaSaldareAvere.TabStop = False
        Me.DaSaldareAvere.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DaSaldareDare
        '
        Me.DaSaldareDare.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DaSaldareDare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaSaldareDare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DaSaldareDare.Location = New System.Drawing.Point(166, 92)
        Me.DaSaldareDare.Name = "DaSaldareDare"
        Me.DaSaldareDare.ReadOnly = True
        Me.DaSaldareDare.Size = New System.Drawing.Size(86, NumeroColonnaTabellaScadenzeIndice)
        Me.DaSaldareDare.TabIndex = NumeroColonnaTabellaDocumentiPagamento
        Me.DaSaldareDare.TabStop = False
        Me.DaSaldareDare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SaldatoDare
        '
        Me.SaldatoDare.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SaldatoDare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaldatoDare.ForeColor = System.Drawing.Color.Gray
        Me.SaldatoDare.Location = New System.Drawing.Point(166, 70)
        Me.SaldatoDare.Name = "SaldatoDare"
        Me.SaldatoDare.ReadOnly = True
        Me.SaldatoDare.Size = New System.Drawing.Size(86, NumeroColonnaTabellaScadenzeIndice)
        Me.SaldatoDare.TabIndex = NumeroColonnaTabellaDocumentiCodiceFiscale
        Me.SaldatoDare.TabStop = False
        Me.SaldatoDare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelAccontoVersato
        '
        Me.LabelAccontoVersato.AutoSize = True
        Me.LabelAccontoVersato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAccontoVersato.Location = New System.Drawing.Point(NumeroColonnaTabellaDocumentiTotaleDocumento, 72)
        Me.LabelAccontoVersato.Name = "LabelAccontoVersato"
        Me.LabelAccontoVersato.Size = New System.Drawing.Size(59, NumeroColonnaTabellaDocumentiDescrizioneAcconto)
        Me.LabelAccontoVersato.TabIndex = 5
        Me.LabelAccontoVersato.Text = "Saldato »"
        '
        'TotaleDare
        '
        Me.TotaleDare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleDare.Location = New System.Drawing.Point(166, 45)
        Me.TotaleDare.Name = "TotaleDare"
        Me.TotaleDare.Size = New System.Drawing.Size(86, NumeroColonnaTabellaDocumentiDescrizioneAcconto)
        Me.TotaleDare.TabIndex = 3
        Me.TotaleDare.Text = "..."
        Me.TotaleDare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TotaleAvere
        '
        Me.TotaleAvere.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleAvere.Location = New System.Drawing.Point(79, 45)
        Me.TotaleAvere.Name = "TotaleAvere"
        Me.TotaleAvere.Size = New System.Drawing.Size(85, NumeroColonnaTabellaDocumentiDescrizioneAcconto)
        Me.TotaleAvere.TabIndex = 2
        Me.TotaleAvere.Text = "..."
        Me.TotaleAvere.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelAvere
        '
        Me.LabelAvere.AutoSize = True
        Me.LabelAvere.ForeColor = System.Drawing.Color.Green
        Me.LabelAvere.Location = New System.Drawing.Point(95, NumeroColonnaTabellaScadenzeTotaleImportoPagato)
        Me.LabelAvere.Name = "LabelAvere"
        Me.LabelAvere.Size = New System.Drawing.Size(54, NumeroColonnaTabellaDocumentiDescrizioneAcconto)
        Me.LabelAvere.TabIndex = 1
        Me.LabelAvere.Text = """Avere"""
        '
        'LabelDare
        '
        Me.LabelDare.AutoSize = True
        Me.LabelDare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelDare.Location = New System.Drawing.Point(183, NumeroColonnaTabellaScadenzeTotaleImportoPagato)
        Me.LabelDare.Name = "LabelDare"
        Me.LabelDare.Size = New System.Drawing.Size(47, NumeroColonnaTabellaDocumentiDescrizioneAcconto)
        Me.LabelDare.TabIndex = 0
        Me.LabelDare.Text = """Dare"""
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, NumeroColonnaTabellaDocumentiTotaleIva)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(253, 101)
        Me.ShapeContainer2.TabIndex = 4
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.DimGray
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.SelectionColor = System.Drawing.SystemColors.GrayText
        Me.LineShape1.X1 = 5
        Me.LineShape1.X2 = 245
        Me.LineShape1.Y1 = 47
        Me.LineShape1.Y2 = 47
        '
        'Mensile
        '
        Me.Mensile.AutoSize = True
        Me.Mensile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mensile.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mensile.ForeColor = System.Drawing.Color.DimGray
        Me.Mensile.Location = New System.Drawing.Point(NumeroColonnaTabellaDocumentiPagamento, 45)
        Me.Mensile.Name = "Mensile"
        Me.Mensile.Size = New System.Drawing.Size(181, NumeroColonnaTabellaDocumentiNettoDaPagare)
        Me.Mensile.TabIndex = 2
        Me.Mensile.Text = "Solo documenti in uscita"
        Me.Mensile.UseVisualStyleBackColor = True
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Esporta, Me.Stampa, Me.VisualizzaSituazione})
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
        'Stampa
        '
        Me.Stampa.AutoSize = False
        Me.Stampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stampa.ForeColor = System.Drawing.Color.Black
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Stampa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(80, 50)
        Me.Stampa.Text = "Stampa"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'VisualizzaSituazione
        '
        Me.VisualizzaSituazione.AutoSize = False
        Me.VisualizzaSituazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaSituazione.ForeColor = System.Drawing.Color.Black
        Me.VisualizzaSituazione.Image = CType(resources.GetObject("VisualizzaSituazione.Image"), System.Drawing.Image)
        Me.VisualizzaSituazione.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VisualizzaSituazione.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VisualizzaSituazione.Name = "VisualizzaSituazione"
        Me.VisualizzaSituazione.Size = New System.Drawing.Size(200, 50)
        Me.VisualizzaSituazione.Text = "Visualizza Situazione Pagamenti"
        Me.VisualizzaSituazione.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.VisualizzaSituazione.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(576, 2)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(624, 43)
        Me.LabelMenuTitolo.TabIndex = 298
        Me.LabelMenuTitolo.Text = "» situazione pagamenti documenti ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 299
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Mese)
        Me.GroupBox8.Controls.Add(Me.Anno)
        Me.GroupBox8.Controls.Add(Me.Trimestre)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(4, 194)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(259, 76)
        Me.GroupBox8.TabIndex = 300
        Me.GroupBox8.TabStop = False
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
        Me.Label6.Size = New System.Drawing.Size(255, 16)
        Me.Label6.TabIndex = 550
        Me.Label6.Text = "Periodo"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.OmettiDocumentiSaldati)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Black
        Me.GroupBox6.Location = New System.Drawing.Point(4, 528)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(259, 153)
        Me.GroupBox6.TabIndex = 301
        Me.GroupBox6.TabStop = False
        '
        'OmettiDocumentiSaldati
        '
        Me.OmettiDocumentiSaldati.AutoSize = True
        Me.OmettiDocumentiSaldati.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OmettiDocumentiSaldati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OmettiDocumentiSaldati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OmettiDocumentiSaldati.Location = New System.Drawing.Point(NumeroColonnaTabellaDocumentiTotaleIva, NumeroColonnaTabellaDocumentiCodiceFiscale)
        Me.OmettiDocumentiSaldati.Name = "OmettiDocumentiSaldati"
        Me.OmettiDocumentiSaldati.Size = New System.Drawing.Size(236, NumeroColonnaTabellaDocumentiTotaleDocumento)
        Me.OmettiDocumentiSaldati.TabIndex = 215
        Me.OmettiDocumentiSaldati.TabStop = False
        Me.OmettiDocumentiSaldati.Text = "Ometti scadenze e documenti saldati"
        Me.OmettiDocumentiSaldati.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.CodiceDocumento)
        Me.GroupBox2.Controls.Add(Me.Doc)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox2.Location = New System.Drawing.Point(4, 146)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(259, 52)
        Me.GroupBox2.TabIndex = 302
        Me.GroupBox2.TabStop = False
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
        Me.Label8.Size = New System.Drawing.Size(255, 16)
        Me.Label8.TabIndex = 265
        Me.Label8.Text = "Documento"
        '
        'CodiceDocumento
        '
        Me.CodiceDocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodiceDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumento.FormattingEnabled = True
        Me.CodiceDocumento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceDocumento.ItemHeight = NumeroColonnaTabellaDocumentiDescrizioneAcconto
        Me.CodiceDocumento.Location = New System.Drawing.Point(49, 57)
        Me.CodiceDocumento.MaxDropDownItems = NumeroColonnaTabellaScadenzeTotaleImportoPagato
        Me.CodiceDocumento.Name = "CodiceDocumento"
        Me.CodiceDocumento.Size = New System.Drawing.Size(78, NumeroColonnaTabellaScadenzeData)
        Me.CodiceDocumento.TabIndex = 0
        Me.CodiceDocumento.TabStop = False
        Me.CodiceDocumento.Visible = False
        '
        'Doc
        '
        Me.Doc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Doc.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Doc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Doc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Doc.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Doc.FormattingEnabled = True
        Me.Doc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Doc.IntegralHeight = False
        Me.Doc.ItemHeight = NumeroColonnaTabellaDocumentiDescrizioneAcconto
        Me.Doc.Location = New System.Drawing.Point(2, NumeroColonnaTabellaScadenzeRiferimento)
        Me.Doc.MaxDropDownItems = NumeroColonnaTabellaDocumentiDescrizioneAcconto
        Me.Doc.Name = "Doc"
        Me.Doc.Size = New System.Drawing.Size(255, NumeroColonnaTabellaScadenzeData)
        Me.Doc.TabIndex = 0
        Me.Doc.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LabelAlDocumento)
        Me.GroupBox3.Controls.Add(Me.LabelDalDocumento)
        Me.GroupBox3.Controls.Add(Me.Al)
        Me.GroupBox3.Controls.Add(Me.Dal)
        Me.GroupBox3.Controls.Add(Me.ResetDate)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox3.Location = New System.Drawing.Point(4, 267)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(259, 50)
        Me.GroupBox3.TabIndex = 303
        Me.GroupBox3.TabStop = False
        '
        'LabelAlDocumento
        '
        Me.LabelAlDocumento.BackColor = System.Drawing.Color.White
        Me.LabelAlDocumento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAlDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlDocumento.ForeColor = System.Drawing.Color.Silver
        Me.LabelAlDocumento.Location = New System.Drawing.Point(121, NumeroColonnaTabellaScadenzeDare)
        Me.LabelAlDocumento.Name = "LabelAlDocumento"
        Me.LabelAlDocumento.Size = New System.Drawing.Size(112, NumeroColonnaTabellaDocumentiTotaleImponibile)
        Me.LabelAlDocumento.TabIndex = 278
        Me.LabelAlDocumento.Text = "Al ..."
        Me.LabelAlDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDalDocumento
        '
        Me.LabelDalDocumento.BackColor = System.Drawing.Color.White
        Me.LabelDalDocumento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDalDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDalDocumento.ForeColor = System.Drawing.Color.Silver
        Me.LabelDalDocumento.Location = New System.Drawing.Point(4, NumeroColonnaTabellaScadenzeDare)
        Me.LabelDalDocumento.Name = "LabelDalDocumento"
        Me.LabelDalDocumento.Size = New System.Drawing.Size(113, NumeroColonnaTabellaDocumentiTotaleImponibile)
        Me.LabelDalDocumento.TabIndex = 277
        Me.LabelDalDocumento.Text = "Dal ..."
        Me.LabelDalDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Al
        '
        Me.Al.BackColor = System.Drawing.Color.White
        Me.Al.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Al.Location = New System.Drawing.Point(119, NumeroColonnaTabellaScadenzeRiferimento)
        Me.Al.Name = "Al"
        Me.Al.Size = New System.Drawing.Size(115, NumeroColonnaTabellaScadenzeIndice)
        Me.Al.TabIndex = 275
        Me.Al.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Dal
        '
        Me.Dal.BackColor = System.Drawing.Color.White
        Me.Dal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dal.Location = New System.Drawing.Point(2, NumeroColonnaTabellaScadenzeRiferimento)
        Me.Dal.Name = "Dal"
        Me.Dal.Size = New System.Drawing.Size(116, NumeroColonnaTabellaScadenzeIndice)
        Me.Dal.TabIndex = 274
        Me.Dal.TabStop = False
        Me.Dal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResetDate
        '
        Me.ResetDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetDate.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetDate.Image = CType(resources.GetObject("ResetDate.Image"), System.Drawing.Image)
        Me.ResetDate.Location = New System.Drawing.Point(234, NumeroColonnaTabellaScadenzeIndiceAnagrafica)
        Me.ResetDate.Name = "ResetDate"
        Me.ResetDate.Size = New System.Drawing.Size(NumeroColonnaTabellaScadenzeDescrizione255, NumeroColonnaTabellaScadenzeData)
        Me.ResetDate.TabIndex = 276
        Me.ResetDate.TabStop = False
        Me.ResetDate.UseVisualStyleBackColor = True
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
        Me.Label9.Size = New System.Drawing.Size(255, 16)
        Me.Label9.TabIndex = 265
        Me.Label9.Text = "Intervallo"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ComboBox1.ItemHeight = NumeroColonnaTabellaDocumentiDescrizioneAcconto
        Me.ComboBox1.Location = New System.Drawing.Point(49, 57)
        Me.ComboBox1.MaxDropDownItems = NumeroColonnaTabellaScadenzeTotaleImportoPagato
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(78, NumeroColonnaTabellaScadenzeData)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.TabStop = False
        Me.ComboBox1.Visible = False
        '
        'GroupBoxAgente
        '
        Me.GroupBoxAgente.Controls.Add(Me.PercentualeProvvigioneAgente)
        Me.GroupBoxAgente.Controls.Add(Me.CodiceAgente)
        Me.GroupBoxAgente.Controls.Add(Me.Agente)
        Me.GroupBoxAgente.Controls.Add(Me.Label15)
        Me.GroupBoxAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxAgente.Location = New System.Drawing.Point(4, 361)
        Me.GroupBoxAgente.Name = "GroupBoxAgente"
        Me.GroupBoxAgente.Size = New System.Drawing.Size(259, 52)
        Me.GroupBoxAgente.TabIndex = 304
        Me.GroupBoxAgente.TabStop = False
        '
        'PercentualeProvvigioneAgente
        '
        Me.PercentualeProvvigioneAgente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercentualeProvvigioneAgente.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PercentualeProvvigioneAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeProvvigioneAgente.ForeColor = System.Drawing.Color.DimGray
        Me.PercentualeProvvigioneAgente.Location = New System.Drawing.Point(152, NumeroColonnaTabellaDocumentiRagioneSociale)
        Me.PercentualeProvvigioneAgente.Name = "PercentualeProvvigioneAgente"
        Me.PercentualeProvvigioneAgente.Size = New System.Drawing.Size(99, NumeroColonnaTabellaDocumentiCodiceFiscale)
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
        Me.CodiceAgente.ItemHeight = NumeroColonnaTabellaDocumentiDescrizioneAcconto
        Me.CodiceAgente.Location = New System.Drawing.Point(2, NumeroColonnaTabellaScadenzeRiferimento)
        Me.CodiceAgente.MaxLength = 255
        Me.CodiceAgente.Name = "CodiceAgente"
        Me.CodiceAgente.Size = New System.Drawing.Size(58, NumeroColonnaTabellaScadenzeData)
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
        Me.Agente.ItemHeight = NumeroColonnaTabellaDocumentiDescrizioneAcconto
        Me.Agente.Location = New System.Drawing.Point(61, NumeroColonnaTabellaScadenzeRiferimento)
        Me.Agente.MaxLength = 255
        Me.Agente.Name = "Agente"
        Me.Agente.Size = New System.Drawing.Size(196, NumeroColonnaTabellaScadenzeData)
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
        Me.Label15.Size = New System.Drawing.Size(255, 16)
        Me.Label15.TabIndex = 264
        Me.Label15.Text = "Agente"
        '
        'F_SituazioneCompletaPagamentiDocumenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.ImmagineScadenzaInsoluta)
        Me.Controls.Add(Me.ImmagineScadenzaNonPagata)
        Me.Controls.Add(Me.ImmagineScadenzaPagata)
        Me.Controls.Add(Me.ImmagineBianca)
        Me.Controls.Add(Me.ImmagineApriDoc)
        Me.Controls.Add(Me.GrigliaTemp)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Griglia)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBoxAgente)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox6)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_SituazioneCompletaPagamentiDocumenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Situazione Pagamenti Documenti"
        CType(Me.GrigliaTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineBianca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBoxAgente.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
