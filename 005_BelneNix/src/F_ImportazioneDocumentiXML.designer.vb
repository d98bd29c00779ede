Partial Class F_ImportazioneDocumentiXML
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_ImportazioneDocumentiXML))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Formato = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBoxSelezioneFileDaImportare = New System.Windows.Forms.GroupBox()
        Me.LabelCopriPercorsoFile = New System.Windows.Forms.Label()
        Me.LabelNomeFile = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ApriFileSelezionato = New System.Windows.Forms.Button()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.GrigliaFile = New System.Windows.Forms.DataGridView()
        Me.PercorsoCartella = New System.Windows.Forms.TextBox()
        Me.SelezionaFile = New System.Windows.Forms.Button()
        Me.SelezionaCartella = New System.Windows.Forms.Button()
        Me.PercorsoFile = New System.Windows.Forms.TextBox()
        Me.ImportaPiuFile = New System.Windows.Forms.RadioButton()
        Me.ImportaFile = New System.Windows.Forms.RadioButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Doc = New System.Windows.Forms.ComboBox()
        Me.CodiceDocumento = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ImportaSoloRigheConPrezzoValorizzato = New System.Windows.Forms.CheckBox()
        Me.DocumentoDaImportare = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ImpostaDocumentoPagato = New System.Windows.Forms.CheckBox()
        Me.DataRicezione = New System.Windows.Forms.TextBox()
        Me.UtilizzaLaDataDiRicezione = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Importa = New System.Windows.Forms.Button()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.GroupBoxAnteprimaFile = New System.Windows.Forms.GroupBox()
        Me.ChiudiNodi = New System.Windows.Forms.LinkLabel()
        Me.EspandiNodi = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBoxErrori = New System.Windows.Forms.GroupBox()
        Me.ListBoxErrori = New System.Windows.Forms.ListBox()
        Me.LabelErroriPresenti = New System.Windows.Forms.Label()
        Me.ApriChiudiDettagli = New System.Windows.Forms.Button()
        Me.GroupBoxLotti = New System.Windows.Forms.GroupBox()
        Me.SelezioneCodiceArticoloDocumentoDaImportare = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.IndiceFattureInXml = New System.Windows.Forms.ComboBox()
        Me.LabelLottoDiFatture = New System.Windows.Forms.Label()
        Me.FattureInXml = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelTotaleDocumento = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSelezioneFileDaImportare.SuspendLayout()
        CType(Me.GrigliaFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxAnteprimaFile.SuspendLayout()
        Me.GroupBoxErrori.SuspendLayout()
        Me.GroupBoxLotti.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Formato)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(-3, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1040, 50)
        Me.Panel1.TabIndex = 1
        '
        'Formato
        '
        Me.Formato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Formato.Location = New System.Drawing.Point(472, 15)
        Me.Formato.Name = "Formato"
        Me.Formato.Size = New System.Drawing.Size(96, 21)
        Me.Formato.TabIndex = 273
        Me.Formato.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(38, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(276, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "(importazione fatture d'acquisto nel gestionale)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(39, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(234, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Importazione Documenti XML"
        '
        'GroupBoxSelezioneFileDaImportare
        '
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.LabelCopriPercorsoFile)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.LabelNomeFile)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.Label4)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.ApriFileSelezionato)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.GrigliaFile)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.PercorsoCartella)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.SelezionaFile)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.SelezionaCartella)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.PercorsoFile)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.ImportaPiuFile)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.ImportaFile)
        Me.GroupBoxSelezioneFileDaImportare.Location = New System.Drawing.Point(4, 50)
        Me.GroupBoxSelezioneFileDaImportare.Name = "GroupBoxSelezioneFileDaImportare"
        Me.GroupBoxSelezioneFileDaImportare.Size = New System.Drawing.Size(347, 49)
        Me.GroupBoxSelezioneFileDaImportare.TabIndex = 264
        Me.GroupBoxSelezioneFileDaImportare.TabStop = False
        '
        'LabelCopriPercorsoFile
        '
        Me.LabelCopriPercorsoFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCopriPercorsoFile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelCopriPercorsoFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopriPercorsoFile.ForeColor = System.Drawing.Color.Silver
        Me.LabelCopriPercorsoFile.Location = New System.Drawing.Point(5, 28)
        Me.LabelCopriPercorsoFile.Name = "LabelCopriPercorsoFile"
        Me.LabelCopriPercorsoFile.Size = New System.Drawing.Size(308, 15)
        Me.LabelCopriPercorsoFile.TabIndex = 271
        Me.LabelCopriPercorsoFile.Text = "... "
        Me.LabelCopriPercorsoFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelCopriPercorsoFile.Visible = False
        '
        'LabelNomeFile
        '
        Me.LabelNomeFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNomeFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelNomeFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeFile.ForeColor = System.Drawing.Color.DimGray
        Me.LabelNomeFile.Location = New System.Drawing.Point(126, 8)
        Me.LabelNomeFile.Name = "LabelNomeFile"
        Me.LabelNomeFile.Size = New System.Drawing.Size(218, 16)
        Me.LabelNomeFile.TabIndex = 270
        Me.LabelNomeFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(2, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(343, 15)
        Me.Label4.TabIndex = 269
        Me.Label4.Text = "File xml da importare"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ApriFileSelezionato
        '
        Me.ApriFileSelezionato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriFileSelezionato.Enabled = False
        Me.ApriFileSelezionato.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriFileSelezionato.Location = New System.Drawing.Point(389, 78)
        Me.ApriFileSelezionato.Name = "ApriFileSelezionato"
        Me.ApriFileSelezionato.Size = New System.Drawing.Size(25, 23)
        Me.ApriFileSelezionato.TabIndex = 268
        Me.ApriFileSelezionato.TabStop = False
        Me.ApriFileSelezionato.Text = "«"
        Me.ApriFileSelezionato.UseVisualStyleBackColor = True
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(217, 180)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 266
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'GrigliaFile
        '
        Me.GrigliaFile.AllowUserToAddRows = False
        Me.GrigliaFile.AllowUserToDeleteRows = False
        Me.GrigliaFile.AllowUserToResizeColumns = False
        Me.GrigliaFile.AllowUserToResizeRows = False
        Me.GrigliaFile.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaFile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaFile.ColumnHeadersVisible = False
        Me.GrigliaFile.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaFile.Location = New System.Drawing.Point(10, 127)
        Me.GrigliaFile.MultiSelect = False
        Me.GrigliaFile.Name = "GrigliaFile"
        Me.GrigliaFile.RowHeadersVisible = False
        Me.GrigliaFile.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrigliaFile.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaFile.Size = New System.Drawing.Size(405, 135)
        Me.GrigliaFile.TabIndex = 267
        Me.GrigliaFile.TabStop = False
        '
        'PercorsoCartella
        '
        Me.PercorsoCartella.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercorsoCartella.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercorsoCartella.Location = New System.Drawing.Point(11, 267)
        Me.PercorsoCartella.Name = "PercorsoCartella"
        Me.PercorsoCartella.ReadOnly = True
        Me.PercorsoCartella.Size = New System.Drawing.Size(404, 21)
        Me.PercorsoCartella.TabIndex = 148
        Me.PercorsoCartella.TabStop = False
        '
        'SelezionaFile
        '
        Me.SelezionaFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaFile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SelezionaFile.Location = New System.Drawing.Point(316, 24)
        Me.SelezionaFile.Name = "SelezionaFile"
        Me.SelezionaFile.Size = New System.Drawing.Size(30, 23)
        Me.SelezionaFile.TabIndex = 147
        Me.SelezionaFile.TabStop = False
        Me.SelezionaFile.Text = "..."
        Me.SelezionaFile.UseVisualStyleBackColor = True
        '
        'SelezionaCartella
        '
        Me.SelezionaCartella.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaCartella.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaCartella.Image = CType(resources.GetObject("SelezionaCartella.Image"), System.Drawing.Image)
        Me.SelezionaCartella.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SelezionaCartella.Location = New System.Drawing.Point(10, 288)
        Me.SelezionaCartella.Name = "SelezionaCartella"
        Me.SelezionaCartella.Size = New System.Drawing.Size(406, 32)
        Me.SelezionaCartella.TabIndex = 146
        Me.SelezionaCartella.TabStop = False
        Me.SelezionaCartella.Text = "Seleziona cartella file da importare"
        Me.SelezionaCartella.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaCartella.UseVisualStyleBackColor = True
        '
        'PercorsoFile
        '
        Me.PercorsoFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercorsoFile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercorsoFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercorsoFile.Location = New System.Drawing.Point(2, 25)
        Me.PercorsoFile.Name = "PercorsoFile"
        Me.PercorsoFile.ReadOnly = True
        Me.PercorsoFile.Size = New System.Drawing.Size(314, 21)
        Me.PercorsoFile.TabIndex = 3
        Me.PercorsoFile.TabStop = False
        '
        'ImportaPiuFile
        '
        Me.ImportaPiuFile.BackColor = System.Drawing.Color.White
        Me.ImportaPiuFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImportaPiuFile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportaPiuFile.ForeColor = System.Drawing.Color.Gray
        Me.ImportaPiuFile.Location = New System.Drawing.Point(10, 102)
        Me.ImportaPiuFile.Name = "ImportaPiuFile"
        Me.ImportaPiuFile.Size = New System.Drawing.Size(404, 22)
        Me.ImportaPiuFile.TabIndex = 1
        Me.ImportaPiuFile.Text = "<< Importa più file >>"
        Me.ImportaPiuFile.UseVisualStyleBackColor = False
        '
        'ImportaFile
        '
        Me.ImportaFile.BackColor = System.Drawing.Color.White
        Me.ImportaFile.Checked = True
        Me.ImportaFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImportaFile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportaFile.Location = New System.Drawing.Point(10, 79)
        Me.ImportaFile.Name = "ImportaFile"
        Me.ImportaFile.Size = New System.Drawing.Size(404, 22)
        Me.ImportaFile.TabIndex = 0
        Me.ImportaFile.TabStop = True
        Me.ImportaFile.Text = "<< Importa file >>"
        Me.ImportaFile.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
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
        Me.Doc.ItemHeight = 15
        Me.Doc.Location = New System.Drawing.Point(2, 69)
        Me.Doc.MaxDropDownItems = 30
        Me.Doc.Name = "Doc"
        Me.Doc.Size = New System.Drawing.Size(388, 23)
        Me.Doc.TabIndex = 266
        Me.Doc.TabStop = False
        '
        'CodiceDocumento
        '
        Me.CodiceDocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodiceDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceDocumento.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold)
        Me.CodiceDocumento.FormattingEnabled = True
        Me.CodiceDocumento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceDocumento.ItemHeight = 16
        Me.CodiceDocumento.Location = New System.Drawing.Point(32, 68)
        Me.CodiceDocumento.MaxDropDownItems = 30
        Me.CodiceDocumento.Name = "CodiceDocumento"
        Me.CodiceDocumento.Size = New System.Drawing.Size(78, 24)
        Me.CodiceDocumento.TabIndex = 267
        Me.CodiceDocumento.TabStop = False
        Me.CodiceDocumento.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ImportaSoloRigheConPrezzoValorizzato)
        Me.GroupBox2.Controls.Add(Me.DocumentoDaImportare)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.ImpostaDocumentoPagato)
        Me.GroupBox2.Controls.Add(Me.DataRicezione)
        Me.GroupBox2.Controls.Add(Me.UtilizzaLaDataDiRicezione)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.CodiceDocumento)
        Me.GroupBox2.Controls.Add(Me.Doc)
        Me.GroupBox2.Location = New System.Drawing.Point(354, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 153)
        Me.GroupBox2.TabIndex = 268
        Me.GroupBox2.TabStop = False
        '
        'ImportaSoloRigheConPrezzoValorizzato
        '
        Me.ImportaSoloRigheConPrezzoValorizzato.AutoSize = True
        Me.ImportaSoloRigheConPrezzoValorizzato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImportaSoloRigheConPrezzoValorizzato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportaSoloRigheConPrezzoValorizzato.ForeColor = System.Drawing.Color.Gray
        Me.ImportaSoloRigheConPrezzoValorizzato.Location = New System.Drawing.Point(4, 132)
        Me.ImportaSoloRigheConPrezzoValorizzato.Name = "ImportaSoloRigheConPrezzoValorizzato"
        Me.ImportaSoloRigheConPrezzoValorizzato.Size = New System.Drawing.Size(258, 19)
        Me.ImportaSoloRigheConPrezzoValorizzato.TabIndex = 276
        Me.ImportaSoloRigheConPrezzoValorizzato.TabStop = False
        Me.ImportaSoloRigheConPrezzoValorizzato.Text = "Importa solo righe con prezzo valorizzato"
        Me.ImportaSoloRigheConPrezzoValorizzato.UseVisualStyleBackColor = True
        '
        'DocumentoDaImportare
        '
        Me.DocumentoDaImportare.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DocumentoDaImportare.Enabled = False
        Me.DocumentoDaImportare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentoDaImportare.Location = New System.Drawing.Point(2, 25)
        Me.DocumentoDaImportare.Name = "DocumentoDaImportare"
        Me.DocumentoDaImportare.ReadOnly = True
        Me.DocumentoDaImportare.Size = New System.Drawing.Size(388, 21)
        Me.DocumentoDaImportare.TabIndex = 275
        Me.DocumentoDaImportare.TabStop = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(2, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(388, 16)
        Me.Label9.TabIndex = 274
        Me.Label9.Text = "Tipo documento da importare"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImpostaDocumentoPagato
        '
        Me.ImpostaDocumentoPagato.AutoSize = True
        Me.ImpostaDocumentoPagato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImpostaDocumentoPagato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImpostaDocumentoPagato.ForeColor = System.Drawing.Color.Gray
        Me.ImpostaDocumentoPagato.Location = New System.Drawing.Point(4, 113)
        Me.ImpostaDocumentoPagato.Name = "ImpostaDocumentoPagato"
        Me.ImpostaDocumentoPagato.Size = New System.Drawing.Size(194, 19)
        Me.ImpostaDocumentoPagato.TabIndex = 273
        Me.ImpostaDocumentoPagato.TabStop = False
        Me.ImpostaDocumentoPagato.Text = "Imposta documento ""Pagato"""
        Me.ImpostaDocumentoPagato.UseVisualStyleBackColor = True
        '
        'DataRicezione
        '
        Me.DataRicezione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataRicezione.Location = New System.Drawing.Point(244, 99)
        Me.DataRicezione.Name = "DataRicezione"
        Me.DataRicezione.Size = New System.Drawing.Size(96, 21)
        Me.DataRicezione.TabIndex = 272
        Me.DataRicezione.Visible = False
        '
        'UtilizzaLaDataDiRicezione
        '
        Me.UtilizzaLaDataDiRicezione.AutoSize = True
        Me.UtilizzaLaDataDiRicezione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UtilizzaLaDataDiRicezione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UtilizzaLaDataDiRicezione.ForeColor = System.Drawing.Color.Gray
        Me.UtilizzaLaDataDiRicezione.Location = New System.Drawing.Point(4, 95)
        Me.UtilizzaLaDataDiRicezione.Name = "UtilizzaLaDataDiRicezione"
        Me.UtilizzaLaDataDiRicezione.Size = New System.Drawing.Size(317, 19)
        Me.UtilizzaLaDataDiRicezione.TabIndex = 271
        Me.UtilizzaLaDataDiRicezione.TabStop = False
        Me.UtilizzaLaDataDiRicezione.Text = "Utilizza la data di ricezione come data di riferimento"
        Me.UtilizzaLaDataDiRicezione.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(2, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(388, 16)
        Me.Label12.TabIndex = 268
        Me.Label12.Text = "Documento da generare"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(2, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(388, 8)
        Me.Label5.TabIndex = 270
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Importa
        '
        Me.Importa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Importa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Importa.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Importa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Importa.Image = CType(resources.GetObject("Importa.Image"), System.Drawing.Image)
        Me.Importa.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Importa.Location = New System.Drawing.Point(1, 16)
        Me.Importa.Name = "Importa"
        Me.Importa.Size = New System.Drawing.Size(390, 60)
        Me.Importa.TabIndex = 269
        Me.Importa.TabStop = False
        Me.Importa.Text = "Importa documento       "
        Me.Importa.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.Location = New System.Drawing.Point(3, 26)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(421, 384)
        Me.TreeView1.TabIndex = 269
        Me.TreeView1.TabStop = False
        '
        'GroupBoxAnteprimaFile
        '
        Me.GroupBoxAnteprimaFile.Controls.Add(Me.ChiudiNodi)
        Me.GroupBoxAnteprimaFile.Controls.Add(Me.EspandiNodi)
        Me.GroupBoxAnteprimaFile.Controls.Add(Me.Label3)
        Me.GroupBoxAnteprimaFile.Controls.Add(Me.TreeView1)
        Me.GroupBoxAnteprimaFile.Location = New System.Drawing.Point(808, 88)
        Me.GroupBoxAnteprimaFile.Name = "GroupBoxAnteprimaFile"
        Me.GroupBoxAnteprimaFile.Size = New System.Drawing.Size(427, 435)
        Me.GroupBoxAnteprimaFile.TabIndex = 270
        Me.GroupBoxAnteprimaFile.TabStop = False
        '
        'ChiudiNodi
        '
        Me.ChiudiNodi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChiudiNodi.AutoSize = True
        Me.ChiudiNodi.BackColor = System.Drawing.Color.White
        Me.ChiudiNodi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChiudiNodi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChiudiNodi.Location = New System.Drawing.Point(317, 49)
        Me.ChiudiNodi.Name = "ChiudiNodi"
        Me.ChiudiNodi.Size = New System.Drawing.Size(87, 15)
        Me.ChiudiNodi.TabIndex = 272
        Me.ChiudiNodi.TabStop = True
        Me.ChiudiNodi.Text = "< ... Chiudi tutti"
        Me.ChiudiNodi.Visible = False
        Me.ChiudiNodi.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'EspandiNodi
        '
        Me.EspandiNodi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EspandiNodi.AutoSize = True
        Me.EspandiNodi.BackColor = System.Drawing.Color.White
        Me.EspandiNodi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EspandiNodi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EspandiNodi.Location = New System.Drawing.Point(307, 31)
        Me.EspandiNodi.Name = "EspandiNodi"
        Me.EspandiNodi.Size = New System.Drawing.Size(97, 15)
        Me.EspandiNodi.TabIndex = 271
        Me.EspandiNodi.TabStop = True
        Me.EspandiNodi.Text = "< ... Espandi tutti"
        Me.EspandiNodi.Visible = False
        Me.EspandiNodi.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(3, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(421, 15)
        Me.Label3.TabIndex = 270
        Me.Label3.Text = "« Anteprima file XML »"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxErrori
        '
        Me.GroupBoxErrori.Controls.Add(Me.ListBoxErrori)
        Me.GroupBoxErrori.Controls.Add(Me.LabelErroriPresenti)
        Me.GroupBoxErrori.Location = New System.Drawing.Point(808, 517)
        Me.GroupBoxErrori.Name = "GroupBoxErrori"
        Me.GroupBoxErrori.Size = New System.Drawing.Size(427, 106)
        Me.GroupBoxErrori.TabIndex = 271
        Me.GroupBoxErrori.TabStop = False
        '
        'ListBoxErrori
        '
        Me.ListBoxErrori.BackColor = System.Drawing.SystemColors.Control
        Me.ListBoxErrori.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListBoxErrori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxErrori.ForeColor = System.Drawing.Color.DarkRed
        Me.ListBoxErrori.FormattingEnabled = True
        Me.ListBoxErrori.ItemHeight = 15
        Me.ListBoxErrori.Location = New System.Drawing.Point(3, 26)
        Me.ListBoxErrori.Name = "ListBoxErrori"
        Me.ListBoxErrori.Size = New System.Drawing.Size(421, 75)
        Me.ListBoxErrori.TabIndex = 274
        Me.ListBoxErrori.TabStop = False
        '
        'LabelErroriPresenti
        '
        Me.LabelErroriPresenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelErroriPresenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelErroriPresenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelErroriPresenti.ForeColor = System.Drawing.Color.DimGray
        Me.LabelErroriPresenti.Location = New System.Drawing.Point(3, 9)
        Me.LabelErroriPresenti.Name = "LabelErroriPresenti"
        Me.LabelErroriPresenti.Size = New System.Drawing.Size(421, 15)
        Me.LabelErroriPresenti.TabIndex = 270
        Me.LabelErroriPresenti.Text = "Errori riscontrati ..."
        Me.LabelErroriPresenti.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ApriChiudiDettagli
        '
        Me.ApriChiudiDettagli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriChiudiDettagli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriChiudiDettagli.ForeColor = System.Drawing.Color.DimGray
        Me.ApriChiudiDettagli.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ApriChiudiDettagli.Location = New System.Drawing.Point(808, 70)
        Me.ApriChiudiDettagli.Name = "ApriChiudiDettagli"
        Me.ApriChiudiDettagli.Size = New System.Drawing.Size(427, 24)
        Me.ApriChiudiDettagli.TabIndex = 272
        Me.ApriChiudiDettagli.TabStop = False
        Me.ApriChiudiDettagli.Text = "Dettagli file ▼"
        Me.ApriChiudiDettagli.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ApriChiudiDettagli.UseVisualStyleBackColor = True
        '
        'GroupBoxLotti
        '
        Me.GroupBoxLotti.Controls.Add(Me.SelezioneCodiceArticoloDocumentoDaImportare)
        Me.GroupBoxLotti.Controls.Add(Me.Label7)
        Me.GroupBoxLotti.Controls.Add(Me.Label6)
        Me.GroupBoxLotti.Controls.Add(Me.IndiceFattureInXml)
        Me.GroupBoxLotti.Controls.Add(Me.LabelLottoDiFatture)
        Me.GroupBoxLotti.Controls.Add(Me.FattureInXml)
        Me.GroupBoxLotti.Controls.Add(Me.Button2)
        Me.GroupBoxLotti.Controls.Add(Me.DataGridView1)
        Me.GroupBoxLotti.Controls.Add(Me.TextBox1)
        Me.GroupBoxLotti.Controls.Add(Me.Button4)
        Me.GroupBoxLotti.Controls.Add(Me.RadioButton1)
        Me.GroupBoxLotti.Controls.Add(Me.RadioButton2)
        Me.GroupBoxLotti.Location = New System.Drawing.Point(4, 95)
        Me.GroupBoxLotti.Name = "GroupBoxLotti"
        Me.GroupBoxLotti.Size = New System.Drawing.Size(347, 94)
        Me.GroupBoxLotti.TabIndex = 273
        Me.GroupBoxLotti.TabStop = False
        '
        'SelezioneCodiceArticoloDocumentoDaImportare
        '
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezioneCodiceArticoloDocumentoDaImportare.BackColor = System.Drawing.Color.White
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezioneCodiceArticoloDocumentoDaImportare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Enabled = False
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezioneCodiceArticoloDocumentoDaImportare.FormattingEnabled = True
        Me.SelezioneCodiceArticoloDocumentoDaImportare.IntegralHeight = False
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Location = New System.Drawing.Point(2, 68)
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Name = "SelezioneCodiceArticoloDocumentoDaImportare"
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Size = New System.Drawing.Size(343, 23)
        Me.SelezioneCodiceArticoloDocumentoDaImportare.TabIndex = 561
        Me.SelezioneCodiceArticoloDocumentoDaImportare.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(97, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(203, 15)
        Me.Label7.TabIndex = 560
        Me.Label7.Text = "(denominazione dei codici presenti)"
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(2, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(343, 16)
        Me.Label6.TabIndex = 558
        Me.Label6.Text = "Codice Articolo"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IndiceFattureInXml
        '
        Me.IndiceFattureInXml.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IndiceFattureInXml.BackColor = System.Drawing.Color.White
        Me.IndiceFattureInXml.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IndiceFattureInXml.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndiceFattureInXml.FormattingEnabled = True
        Me.IndiceFattureInXml.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.IndiceFattureInXml.ItemHeight = 15
        Me.IndiceFattureInXml.Location = New System.Drawing.Point(216, 25)
        Me.IndiceFattureInXml.MaxDropDownItems = 30
        Me.IndiceFattureInXml.Name = "IndiceFattureInXml"
        Me.IndiceFattureInXml.Size = New System.Drawing.Size(87, 23)
        Me.IndiceFattureInXml.TabIndex = 557
        Me.IndiceFattureInXml.TabStop = False
        Me.IndiceFattureInXml.Visible = False
        '
        'LabelLottoDiFatture
        '
        Me.LabelLottoDiFatture.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelLottoDiFatture.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelLottoDiFatture.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLottoDiFatture.ForeColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelLottoDiFatture.Location = New System.Drawing.Point(2, 8)
        Me.LabelLottoDiFatture.Name = "LabelLottoDiFatture"
        Me.LabelLottoDiFatture.Size = New System.Drawing.Size(343, 16)
        Me.LabelLottoDiFatture.TabIndex = 556
        Me.LabelLottoDiFatture.Text = "Documento da Importare"
        Me.LabelLottoDiFatture.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FattureInXml
        '
        Me.FattureInXml.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FattureInXml.BackColor = System.Drawing.Color.White
        Me.FattureInXml.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FattureInXml.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FattureInXml.Enabled = False
        Me.FattureInXml.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FattureInXml.FormattingEnabled = True
        Me.FattureInXml.IntegralHeight = False
        Me.FattureInXml.Location = New System.Drawing.Point(2, 25)
        Me.FattureInXml.Name = "FattureInXml"
        Me.FattureInXml.Size = New System.Drawing.Size(343, 23)
        Me.FattureInXml.TabIndex = 555
        Me.FattureInXml.TabStop = False
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(217, 180)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(33, 27)
        Me.Button2.TabIndex = 266
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(10, 127)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(405, 135)
        Me.DataGridView1.TabIndex = 267
        Me.DataGridView1.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(11, 267)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(404, 21)
        Me.TextBox1.TabIndex = 148
        Me.TextBox1.TabStop = False
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.Location = New System.Drawing.Point(10, 288)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(406, 32)
        Me.Button4.TabIndex = 146
        Me.Button4.TabStop = False
        Me.Button4.Text = "Seleziona cartella file da importare"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.BackColor = System.Drawing.Color.White
        Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Gray
        Me.RadioButton1.Location = New System.Drawing.Point(10, 102)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(404, 22)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "<< Importa più file >>"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.BackColor = System.Drawing.Color.White
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(9, 107)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(404, 22)
        Me.RadioButton2.TabIndex = 0
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "<< Importa file >>"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 24)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(738, 117)
        Me.Griglia.TabIndex = 275
        Me.Griglia.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelTotaleDocumento)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Griglia)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 276)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(742, 144)
        Me.GroupBox1.TabIndex = 276
        Me.GroupBox1.TabStop = False
        '
        'LabelTotaleDocumento
        '
        Me.LabelTotaleDocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelTotaleDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotaleDocumento.ForeColor = System.Drawing.Color.DimGray
        Me.LabelTotaleDocumento.Location = New System.Drawing.Point(535, 8)
        Me.LabelTotaleDocumento.Name = "LabelTotaleDocumento"
        Me.LabelTotaleDocumento.Size = New System.Drawing.Size(203, 15)
        Me.LabelTotaleDocumento.TabIndex = 561
        Me.LabelTotaleDocumento.Text = "Totale ..."
        Me.LabelTotaleDocumento.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelTotaleDocumento.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(2, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(738, 15)
        Me.Label8.TabIndex = 558
        Me.Label8.Text = "Scadenze di Pagamento"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Importa)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(354, 200)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(392, 78)
        Me.GroupBox3.TabIndex = 277
        Me.GroupBox3.TabStop = False
        '
        'F_ImportazioneDocumentiXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(750, 423)
        Me.Controls.Add(Me.ApriChiudiDettagli)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBoxAnteprimaFile)
        Me.Controls.Add(Me.GroupBoxErrori)
        Me.Controls.Add(Me.GroupBoxSelezioneFileDaImportare)
        Me.Controls.Add(Me.GroupBoxLotti)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "F_ImportazioneDocumentiXML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importazione Documenti XML"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSelezioneFileDaImportare.ResumeLayout(False)
        Me.GroupBoxSelezioneFileDaImportare.PerformLayout()
        CType(Me.GrigliaFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxAnteprimaFile.ResumeLayout(False)
        Me.GroupBoxAnteprimaFile.PerformLayout()
        Me.GroupBoxErrori.ResumeLayout(False)
        Me.GroupBoxLotti.ResumeLayout(False)
        Me.GroupBoxLotti.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
