Partial Class F_SpostamentoArticoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SpostamentoArticoli))
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Indice = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.GrigliaSpostamento = New BelneNix.DataGridViewEnterChangeCellAndNotRow()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Annotazioni = New System.Windows.Forms.TextBox()
        Me.TimerColonnaQta = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CodiceMagazzinoArrivo = New System.Windows.Forms.ComboBox()
        Me.CodiceMagazzinoPartenza = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MagazzinoArrivo = New System.Windows.Forms.ComboBox()
        Me.LabelMagazzino = New System.Windows.Forms.Label()
        Me.MagazzinoPartenza = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ArticoliConQtaMaggioreDi = New System.Windows.Forms.TextBox()
        Me.AbilitaArticoliConQtaMaggioreDi = New System.Windows.Forms.CheckBox()
        Me.InserisciArticoliInGriglia = New System.Windows.Forms.Button()
        Me.QtaProposta = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GrigliaTotaleArticoli = New System.Windows.Forms.DataGridView()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.InserisciGiacenzaArticolo = New System.Windows.Forms.RadioButton()
        Me.InserisciQtaManuale = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Indietro = New System.Windows.Forms.ToolStripMenuItem()
        Me.Avanti = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaSpostamentoArticoli = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaSpostamentoArticoli = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoSpostamentoArticoli = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaSpostamentoArticoli = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TipoSpostamentoArticoli = New System.Windows.Forms.TextBox()
        Me.CodiceSpostamentoArticoli = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumeroSpostamentoArticoli = New System.Windows.Forms.TextBox()
        Me.DataSpostamentoArticoli = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.DataRiferimentoSpostamentoArticoli = New System.Windows.Forms.TextBox()
        Me.GroupBoxCampiRinominabili = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelCampo4 = New System.Windows.Forms.Label()
        Me.Campo4 = New System.Windows.Forms.ComboBox()
        Me.LabelCampo3 = New System.Windows.Forms.Label()
        Me.LabelCampo2 = New System.Windows.Forms.Label()
        Me.LabelCampo1 = New System.Windows.Forms.Label()
        Me.Campo3 = New System.Windows.Forms.ComboBox()
        Me.Campo2 = New System.Windows.Forms.ComboBox()
        Me.Campo1 = New System.Windows.Forms.ComboBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrigliaSpostamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.GrigliaTotaleArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBoxCampiRinominabili.SuspendLayout()
        Me.SuspendLayout()
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.Location = New System.Drawing.Point(119, 22)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(22, 21)
        Me.Indice.TabIndex = 167
        Me.Indice.TabStop = False
        Me.Indice.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox2.Controls.Add(Me.GrigliaSpostamento)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(198, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1062, 580)
        Me.GroupBox2.TabIndex = 267
        Me.GroupBox2.TabStop = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(76, 185)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 147
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'GrigliaSpostamento
        '
        Me.GrigliaSpostamento.AllowUserToDeleteRows = False
        Me.GrigliaSpostamento.AllowUserToResizeRows = False
        Me.GrigliaSpostamento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaSpostamento.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GrigliaSpostamento.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaSpostamento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaSpostamento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaSpostamento.DefaultCellStyle = DataGridViewCellStyle22
        Me.GrigliaSpostamento.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GrigliaSpostamento.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaSpostamento.Location = New System.Drawing.Point(2, 9)
        Me.GrigliaSpostamento.Name = "GrigliaSpostamento"
        Me.GrigliaSpostamento.RowHeadersVisible = False
        Me.GrigliaSpostamento.Size = New System.Drawing.Size(1058, 568)
        Me.GrigliaSpostamento.TabIndex = 148
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Annotazioni)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(198, 631)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1062, 51)
        Me.GroupBox1.TabIndex = 268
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
        Me.Label1.Size = New System.Drawing.Size(1058, 16)
        Me.Label1.TabIndex = 264
        Me.Label1.Text = "Annotazioni"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Annotazioni
        '
        Me.Annotazioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Annotazioni.BackColor = System.Drawing.Color.White
        Me.Annotazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Annotazioni.Location = New System.Drawing.Point(2, 26)
        Me.Annotazioni.Name = "Annotazioni"
        Me.Annotazioni.Size = New System.Drawing.Size(1058, 21)
        Me.Annotazioni.TabIndex = 0
        '
        'TimerColonnaQta
        '
        Me.TimerColonnaQta.Interval = 10
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CodiceMagazzinoArrivo)
        Me.GroupBox3.Controls.Add(Me.CodiceMagazzinoPartenza)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.MagazzinoArrivo)
        Me.GroupBox3.Controls.Add(Me.LabelMagazzino)
        Me.GroupBox3.Controls.Add(Me.MagazzinoPartenza)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox3.Location = New System.Drawing.Point(4, 169)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(189, 99)
        Me.GroupBox3.TabIndex = 261
        Me.GroupBox3.TabStop = False
        '
        'CodiceMagazzinoArrivo
        '
        Me.CodiceMagazzinoArrivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceMagazzinoArrivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceMagazzinoArrivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzinoArrivo.FormattingEnabled = True
        Me.CodiceMagazzinoArrivo.Location = New System.Drawing.Point(125, 73)
        Me.CodiceMagazzinoArrivo.Name = "CodiceMagazzinoArrivo"
        Me.CodiceMagazzinoArrivo.Size = New System.Drawing.Size(39, 23)
        Me.CodiceMagazzinoArrivo.TabIndex = 270
        Me.CodiceMagazzinoArrivo.Visible = False
        '
        'CodiceMagazzinoPartenza
        '
        Me.CodiceMagazzinoPartenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceMagazzinoPartenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceMagazzinoPartenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzinoPartenza.FormattingEnabled = True
        Me.CodiceMagazzinoPartenza.Location = New System.Drawing.Point(125, 29)
        Me.CodiceMagazzinoPartenza.Name = "CodiceMagazzinoPartenza"
        Me.CodiceMagazzinoPartenza.Size = New System.Drawing.Size(39, 23)
        Me.CodiceMagazzinoPartenza.TabIndex = 269
        Me.CodiceMagazzinoPartenza.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.DarkGray
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(2, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(185, 19)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = "Arrivo"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MagazzinoArrivo
        '
        Me.MagazzinoArrivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MagazzinoArrivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MagazzinoArrivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagazzinoArrivo.FormattingEnabled = True
        Me.MagazzinoArrivo.ItemHeight = 15
        Me.MagazzinoArrivo.Location = New System.Drawing.Point(2, 73)
        Me.MagazzinoArrivo.Name = "MagazzinoArrivo"
        Me.MagazzinoArrivo.Size = New System.Drawing.Size(185, 23)
        Me.MagazzinoArrivo.TabIndex = 150
        Me.MagazzinoArrivo.TabStop = False
        '
        'LabelMagazzino
        '
        Me.LabelMagazzino.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMagazzino.ForeColor = System.Drawing.Color.White
        Me.LabelMagazzino.Location = New System.Drawing.Point(2, 9)
        Me.LabelMagazzino.Name = "LabelMagazzino"
        Me.LabelMagazzino.Size = New System.Drawing.Size(185, 19)
        Me.LabelMagazzino.TabIndex = 149
        Me.LabelMagazzino.Text = "Partenza"
        Me.LabelMagazzino.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MagazzinoPartenza
        '
        Me.MagazzinoPartenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MagazzinoPartenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MagazzinoPartenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagazzinoPartenza.FormattingEnabled = True
        Me.MagazzinoPartenza.ItemHeight = 15
        Me.MagazzinoPartenza.Location = New System.Drawing.Point(2, 29)
        Me.MagazzinoPartenza.Name = "MagazzinoPartenza"
        Me.MagazzinoPartenza.Size = New System.Drawing.Size(185, 23)
        Me.MagazzinoPartenza.TabIndex = 0
        Me.MagazzinoPartenza.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ArticoliConQtaMaggioreDi)
        Me.GroupBox4.Controls.Add(Me.AbilitaArticoliConQtaMaggioreDi)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, 384)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(189, 40)
        Me.GroupBox4.TabIndex = 272
        Me.GroupBox4.TabStop = False
        '
        'ArticoliConQtaMaggioreDi
        '
        Me.ArticoliConQtaMaggioreDi.BackColor = System.Drawing.Color.White
        Me.ArticoliConQtaMaggioreDi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArticoliConQtaMaggioreDi.Location = New System.Drawing.Point(124, 13)
        Me.ArticoliConQtaMaggioreDi.Name = "ArticoliConQtaMaggioreDi"
        Me.ArticoliConQtaMaggioreDi.Size = New System.Drawing.Size(59, 21)
        Me.ArticoliConQtaMaggioreDi.TabIndex = 267
        Me.ArticoliConQtaMaggioreDi.TabStop = False
        Me.ArticoliConQtaMaggioreDi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AbilitaArticoliConQtaMaggioreDi
        '
        Me.AbilitaArticoliConQtaMaggioreDi.AutoSize = True
        Me.AbilitaArticoliConQtaMaggioreDi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaArticoliConQtaMaggioreDi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaArticoliConQtaMaggioreDi.Location = New System.Drawing.Point(8, 15)
        Me.AbilitaArticoliConQtaMaggioreDi.Name = "AbilitaArticoliConQtaMaggioreDi"
        Me.AbilitaArticoliConQtaMaggioreDi.Size = New System.Drawing.Size(112, 19)
        Me.AbilitaArticoliConQtaMaggioreDi.TabIndex = 266
        Me.AbilitaArticoliConQtaMaggioreDi.TabStop = False
        Me.AbilitaArticoliConQtaMaggioreDi.Text = "Con giacenza >"
        Me.AbilitaArticoliConQtaMaggioreDi.UseVisualStyleBackColor = True
        '
        'InserisciArticoliInGriglia
        '
        Me.InserisciArticoliInGriglia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciArticoliInGriglia.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciArticoliInGriglia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.InserisciArticoliInGriglia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InserisciArticoliInGriglia.Location = New System.Drawing.Point(3, 501)
        Me.InserisciArticoliInGriglia.Name = "InserisciArticoliInGriglia"
        Me.InserisciArticoliInGriglia.Size = New System.Drawing.Size(191, 86)
        Me.InserisciArticoliInGriglia.TabIndex = 263
        Me.InserisciArticoliInGriglia.TabStop = False
        Me.InserisciArticoliInGriglia.Text = "Inserisci Articoli"
        Me.InserisciArticoliInGriglia.UseVisualStyleBackColor = True
        '
        'QtaProposta
        '
        Me.QtaProposta.BackColor = System.Drawing.Color.White
        Me.QtaProposta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QtaProposta.Location = New System.Drawing.Point(124, 53)
        Me.QtaProposta.Name = "QtaProposta"
        Me.QtaProposta.Size = New System.Drawing.Size(59, 21)
        Me.QtaProposta.TabIndex = 264
        Me.QtaProposta.TabStop = False
        Me.QtaProposta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.GrigliaTotaleArticoli)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox6.Location = New System.Drawing.Point(4, 583)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(189, 99)
        Me.GroupBox6.TabIndex = 273
        Me.GroupBox6.TabStop = False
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
        Me.Label3.Size = New System.Drawing.Size(185, 16)
        Me.Label3.TabIndex = 269
        Me.Label3.Text = "Totale"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrigliaTotaleArticoli
        '
        Me.GrigliaTotaleArticoli.AllowUserToAddRows = False
        Me.GrigliaTotaleArticoli.AllowUserToDeleteRows = False
        Me.GrigliaTotaleArticoli.AllowUserToResizeColumns = False
        Me.GrigliaTotaleArticoli.AllowUserToResizeRows = False
        Me.GrigliaTotaleArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaTotaleArticoli.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaTotaleArticoli.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaTotaleArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaTotaleArticoli.ColumnHeadersVisible = False
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTotaleArticoli.DefaultCellStyle = DataGridViewCellStyle23
        Me.GrigliaTotaleArticoli.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTotaleArticoli.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaTotaleArticoli.Location = New System.Drawing.Point(2, 26)
        Me.GrigliaTotaleArticoli.Name = "GrigliaTotaleArticoli"
        Me.GrigliaTotaleArticoli.RowHeadersVisible = False
        Me.GrigliaTotaleArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTotaleArticoli.Size = New System.Drawing.Size(185, 70)
        Me.GrigliaTotaleArticoli.TabIndex = 268
        Me.GrigliaTotaleArticoli.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.InserisciGiacenzaArticolo)
        Me.GroupBox7.Controls.Add(Me.InserisciQtaManuale)
        Me.GroupBox7.Controls.Add(Me.QtaProposta)
        Me.GroupBox7.Controls.Add(Me.Panel1)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox7.Location = New System.Drawing.Point(4, 420)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(189, 81)
        Me.GroupBox7.TabIndex = 274
        Me.GroupBox7.TabStop = False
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
        Me.Label2.Size = New System.Drawing.Size(185, 16)
        Me.Label2.TabIndex = 270
        Me.Label2.Text = "Q.tà"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InserisciGiacenzaArticolo
        '
        Me.InserisciGiacenzaArticolo.AutoSize = True
        Me.InserisciGiacenzaArticolo.Checked = True
        Me.InserisciGiacenzaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciGiacenzaArticolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InserisciGiacenzaArticolo.Location = New System.Drawing.Point(20, 32)
        Me.InserisciGiacenzaArticolo.Name = "InserisciGiacenzaArticolo"
        Me.InserisciGiacenzaArticolo.Size = New System.Drawing.Size(146, 19)
        Me.InserisciGiacenzaArticolo.TabIndex = 268
        Me.InserisciGiacenzaArticolo.TabStop = True
        Me.InserisciGiacenzaArticolo.Text = "Giacenza dell'articolo"
        Me.InserisciGiacenzaArticolo.UseVisualStyleBackColor = True
        '
        'InserisciQtaManuale
        '
        Me.InserisciQtaManuale.AutoSize = True
        Me.InserisciQtaManuale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciQtaManuale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InserisciQtaManuale.Location = New System.Drawing.Point(20, 54)
        Me.InserisciQtaManuale.Name = "InserisciQtaManuale"
        Me.InserisciQtaManuale.Size = New System.Drawing.Size(76, 19)
        Me.InserisciQtaManuale.TabIndex = 267
        Me.InserisciQtaManuale.Text = "Manuale:"
        Me.InserisciQtaManuale.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(6, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(177, 23)
        Me.Panel1.TabIndex = 269
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(779, 2)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(421, 43)
        Me.LabelMenuTitolo.TabIndex = 303
        Me.LabelMenuTitolo.Text = "» spostamento articoli ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1266, 6)
        Me.ProgressBarMenu.TabIndex = 310
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Indietro, Me.Avanti, Me.Esporta, Me.SalvaSpostamentoArticoli, Me.CancellaSpostamentoArticoli, Me.NuovoSpostamentoArticoli, Me.StampaSpostamentoArticoli})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip1.TabIndex = 311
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
        'Indietro
        '
        Me.Indietro.AutoSize = False
        Me.Indietro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Indietro.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indietro.ForeColor = System.Drawing.Color.Gray
        Me.Indietro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Indietro.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Indietro.Name = "Indietro"
        Me.Indietro.Size = New System.Drawing.Size(30, 50)
        Me.Indietro.Text = "«"
        Me.Indietro.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Avanti
        '
        Me.Avanti.AutoSize = False
        Me.Avanti.AutoToolTip = True
        Me.Avanti.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Avanti.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avanti.ForeColor = System.Drawing.Color.Gray
        Me.Avanti.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Avanti.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Avanti.Name = "Avanti"
        Me.Avanti.Size = New System.Drawing.Size(30, 50)
        Me.Avanti.Text = "»"
        Me.Avanti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Avanti.ToolTipText = "Avanti"
        '
        'Esporta
        '
        Me.Esporta.AutoSize = False
        Me.Esporta.Enabled = False
        Me.Esporta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Esporta.ForeColor = System.Drawing.Color.Black
        Me.Esporta.Image = CType(resources.GetObject("Esporta.Image"), System.Drawing.Image)
        Me.Esporta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Esporta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Esporta.Name = "Esporta"
        Me.Esporta.Size = New System.Drawing.Size(80, 50)
        Me.Esporta.Text = "Esporta"
        Me.Esporta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Esporta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SalvaSpostamentoArticoli
        '
        Me.SalvaSpostamentoArticoli.AutoSize = False
        Me.SalvaSpostamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalvaSpostamentoArticoli.ForeColor = System.Drawing.Color.Black
        Me.SalvaSpostamentoArticoli.Image = CType(resources.GetObject("SalvaSpostamentoArticoli.Image"), System.Drawing.Image)
        Me.SalvaSpostamentoArticoli.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SalvaSpostamentoArticoli.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalvaSpostamentoArticoli.Name = "SalvaSpostamentoArticoli"
        Me.SalvaSpostamentoArticoli.Size = New System.Drawing.Size(80, 50)
        Me.SalvaSpostamentoArticoli.Text = "Crea"
        Me.SalvaSpostamentoArticoli.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalvaSpostamentoArticoli.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CancellaSpostamentoArticoli
        '
        Me.CancellaSpostamentoArticoli.AutoSize = False
        Me.CancellaSpostamentoArticoli.Enabled = False
        Me.CancellaSpostamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaSpostamentoArticoli.ForeColor = System.Drawing.Color.Black
        Me.CancellaSpostamentoArticoli.Image = CType(resources.GetObject("CancellaSpostamentoArticoli.Image"), System.Drawing.Image)
        Me.CancellaSpostamentoArticoli.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancellaSpostamentoArticoli.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CancellaSpostamentoArticoli.Name = "CancellaSpostamentoArticoli"
        Me.CancellaSpostamentoArticoli.Size = New System.Drawing.Size(80, 50)
        Me.CancellaSpostamentoArticoli.Text = "Cancella"
        Me.CancellaSpostamentoArticoli.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancellaSpostamentoArticoli.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'NuovoSpostamentoArticoli
        '
        Me.NuovoSpostamentoArticoli.AutoSize = False
        Me.NuovoSpostamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NuovoSpostamentoArticoli.ForeColor = System.Drawing.Color.Black
        Me.NuovoSpostamentoArticoli.Image = CType(resources.GetObject("NuovoSpostamentoArticoli.Image"), System.Drawing.Image)
        Me.NuovoSpostamentoArticoli.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.NuovoSpostamentoArticoli.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NuovoSpostamentoArticoli.Name = "NuovoSpostamentoArticoli"
        Me.NuovoSpostamentoArticoli.Size = New System.Drawing.Size(80, 50)
        Me.NuovoSpostamentoArticoli.Text = "Nuovo"
        Me.NuovoSpostamentoArticoli.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.NuovoSpostamentoArticoli.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StampaSpostamentoArticoli
        '
        Me.StampaSpostamentoArticoli.AutoSize = False
        Me.StampaSpostamentoArticoli.Enabled = False
        Me.StampaSpostamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaSpostamentoArticoli.ForeColor = System.Drawing.Color.Black
        Me.StampaSpostamentoArticoli.Image = CType(resources.GetObject("StampaSpostamentoArticoli.Image"), System.Drawing.Image)
        Me.StampaSpostamentoArticoli.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StampaSpostamentoArticoli.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StampaSpostamentoArticoli.Name = "StampaSpostamentoArticoli"
        Me.StampaSpostamentoArticoli.Size = New System.Drawing.Size(80, 50)
        Me.StampaSpostamentoArticoli.Text = "Stampa"
        Me.StampaSpostamentoArticoli.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.StampaSpostamentoArticoli.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TipoSpostamentoArticoli)
        Me.GroupBox8.Controls.Add(Me.CodiceSpostamentoArticoli)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.NumeroSpostamentoArticoli)
        Me.GroupBox8.Controls.Add(Me.Indice)
        Me.GroupBox8.Controls.Add(Me.DataSpostamentoArticoli)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox8.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(189, 72)
        Me.GroupBox8.TabIndex = 316
        Me.GroupBox8.TabStop = False
        '
        'TipoSpostamentoArticoli
        '
        Me.TipoSpostamentoArticoli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TipoSpostamentoArticoli.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TipoSpostamentoArticoli.Enabled = False
        Me.TipoSpostamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoSpostamentoArticoli.Location = New System.Drawing.Point(46, 26)
        Me.TipoSpostamentoArticoli.Name = "TipoSpostamentoArticoli"
        Me.TipoSpostamentoArticoli.Size = New System.Drawing.Size(141, 21)
        Me.TipoSpostamentoArticoli.TabIndex = 265
        Me.TipoSpostamentoArticoli.Text = "Spostamento Articoli"
        '
        'CodiceSpostamentoArticoli
        '
        Me.CodiceSpostamentoArticoli.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceSpostamentoArticoli.Enabled = False
        Me.CodiceSpostamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceSpostamentoArticoli.Location = New System.Drawing.Point(2, 26)
        Me.CodiceSpostamentoArticoli.Name = "CodiceSpostamentoArticoli"
        Me.CodiceSpostamentoArticoli.Size = New System.Drawing.Size(43, 21)
        Me.CodiceSpostamentoArticoli.TabIndex = 264
        Me.CodiceSpostamentoArticoli.Text = "SPA"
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
        Me.Label11.Size = New System.Drawing.Size(185, 16)
        Me.Label11.TabIndex = 263
        Me.Label11.Text = "Dati Generali"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NumeroSpostamentoArticoli
        '
        Me.NumeroSpostamentoArticoli.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NumeroSpostamentoArticoli.Enabled = False
        Me.NumeroSpostamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroSpostamentoArticoli.Location = New System.Drawing.Point(2, 48)
        Me.NumeroSpostamentoArticoli.MaxLength = 6
        Me.NumeroSpostamentoArticoli.Name = "NumeroSpostamentoArticoli"
        Me.NumeroSpostamentoArticoli.Size = New System.Drawing.Size(43, 21)
        Me.NumeroSpostamentoArticoli.TabIndex = 2
        Me.NumeroSpostamentoArticoli.TabStop = False
        Me.NumeroSpostamentoArticoli.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataSpostamentoArticoli
        '
        Me.DataSpostamentoArticoli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataSpostamentoArticoli.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataSpostamentoArticoli.Enabled = False
        Me.DataSpostamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataSpostamentoArticoli.Location = New System.Drawing.Point(46, 48)
        Me.DataSpostamentoArticoli.Name = "DataSpostamentoArticoli"
        Me.DataSpostamentoArticoli.Size = New System.Drawing.Size(141, 21)
        Me.DataSpostamentoArticoli.TabIndex = 4
        Me.DataSpostamentoArticoli.TabStop = False
        Me.DataSpostamentoArticoli.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label12)
        Me.GroupBox9.Controls.Add(Me.TextBox2)
        Me.GroupBox9.Controls.Add(Me.TextBox3)
        Me.GroupBox9.Controls.Add(Me.DataRiferimentoSpostamentoArticoli)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox9.Location = New System.Drawing.Point(4, 122)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(189, 51)
        Me.GroupBox9.TabIndex = 317
        Me.GroupBox9.TabStop = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(2, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(185, 16)
        Me.Label12.TabIndex = 263
        Me.Label12.Text = "Data Riferimento"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(-533, 54)
        Me.TextBox2.MaxLength = 6
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(43, 21)
        Me.TextBox2.TabIndex = 2
        Me.TextBox2.TabStop = False
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(-489, 54)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(92, 21)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.TabStop = False
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataRiferimentoSpostamentoArticoli
        '
        Me.DataRiferimentoSpostamentoArticoli.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataRiferimentoSpostamentoArticoli.BackColor = System.Drawing.Color.White
        Me.DataRiferimentoSpostamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataRiferimentoSpostamentoArticoli.Location = New System.Drawing.Point(2, 26)
        Me.DataRiferimentoSpostamentoArticoli.Name = "DataRiferimentoSpostamentoArticoli"
        Me.DataRiferimentoSpostamentoArticoli.Size = New System.Drawing.Size(185, 21)
        Me.DataRiferimentoSpostamentoArticoli.TabIndex = 0
        Me.DataRiferimentoSpostamentoArticoli.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxCampiRinominabili
        '
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Label5)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo1)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo1)
        Me.GroupBoxCampiRinominabili.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCampiRinominabili.Location = New System.Drawing.Point(4, 264)
        Me.GroupBoxCampiRinominabili.Name = "GroupBoxCampiRinominabili"
        Me.GroupBoxCampiRinominabili.Size = New System.Drawing.Size(189, 124)
        Me.GroupBoxCampiRinominabili.TabIndex = 318
        Me.GroupBoxCampiRinominabili.TabStop = False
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
        Me.Label5.Size = New System.Drawing.Size(185, 16)
        Me.Label5.TabIndex = 264
        Me.Label5.Text = "Selezione Inserimento Articoli"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo4
        '
        Me.LabelCampo4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo4.BackColor = System.Drawing.Color.White
        Me.LabelCampo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo4.Location = New System.Drawing.Point(4, 99)
        Me.LabelCampo4.Name = "LabelCampo4"
        Me.LabelCampo4.Size = New System.Drawing.Size(162, 18)
        Me.LabelCampo4.TabIndex = 42
        Me.LabelCampo4.Text = "Campo 4 ..."
        Me.LabelCampo4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo4
        '
        Me.Campo4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo4.BackColor = System.Drawing.Color.White
        Me.Campo4.FormattingEnabled = True
        Me.Campo4.IntegralHeight = False
        Me.Campo4.Location = New System.Drawing.Point(2, 98)
        Me.Campo4.Name = "Campo4"
        Me.Campo4.Size = New System.Drawing.Size(185, 23)
        Me.Campo4.TabIndex = 3
        '
        'LabelCampo3
        '
        Me.LabelCampo3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo3.BackColor = System.Drawing.Color.White
        Me.LabelCampo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo3.Location = New System.Drawing.Point(4, 76)
        Me.LabelCampo3.Name = "LabelCampo3"
        Me.LabelCampo3.Size = New System.Drawing.Size(162, 18)
        Me.LabelCampo3.TabIndex = 40
        Me.LabelCampo3.Text = "Campo 3 ..."
        Me.LabelCampo3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo2
        '
        Me.LabelCampo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo2.BackColor = System.Drawing.Color.White
        Me.LabelCampo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo2.Location = New System.Drawing.Point(4, 52)
        Me.LabelCampo2.Name = "LabelCampo2"
        Me.LabelCampo2.Size = New System.Drawing.Size(162, 18)
        Me.LabelCampo2.TabIndex = 39
        Me.LabelCampo2.Text = "Campo 2 ..."
        Me.LabelCampo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo1
        '
        Me.LabelCampo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo1.BackColor = System.Drawing.Color.White
        Me.LabelCampo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo1.Location = New System.Drawing.Point(4, 28)
        Me.LabelCampo1.Name = "LabelCampo1"
        Me.LabelCampo1.Size = New System.Drawing.Size(162, 18)
        Me.LabelCampo1.TabIndex = 38
        Me.LabelCampo1.Text = "Campo 1 ..."
        Me.LabelCampo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo3
        '
        Me.Campo3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo3.BackColor = System.Drawing.Color.White
        Me.Campo3.FormattingEnabled = True
        Me.Campo3.IntegralHeight = False
        Me.Campo3.Location = New System.Drawing.Point(2, 74)
        Me.Campo3.Name = "Campo3"
        Me.Campo3.Size = New System.Drawing.Size(185, 23)
        Me.Campo3.TabIndex = 2
        '
        'Campo2
        '
        Me.Campo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo2.BackColor = System.Drawing.Color.White
        Me.Campo2.FormattingEnabled = True
        Me.Campo2.IntegralHeight = False
        Me.Campo2.Location = New System.Drawing.Point(2, 50)
        Me.Campo2.Name = "Campo2"
        Me.Campo2.Size = New System.Drawing.Size(185, 23)
        Me.Campo2.TabIndex = 1
        '
        'Campo1
        '
        Me.Campo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo1.BackColor = System.Drawing.Color.White
        Me.Campo1.FormattingEnabled = True
        Me.Campo1.IntegralHeight = False
        Me.Campo1.Location = New System.Drawing.Point(2, 26)
        Me.Campo1.Name = "Campo1"
        Me.Campo1.Size = New System.Drawing.Size(185, 23)
        Me.Campo1.TabIndex = 0
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'F_SpostamentoArticoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.InserisciArticoliInGriglia)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBoxCampiRinominabili)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_SpostamentoArticoli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Spostamento Articoli"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GrigliaSpostamento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.GrigliaTotaleArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBoxCampiRinominabili.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
