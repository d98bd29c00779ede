Partial Class F_PrimaNota
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_PrimaNota))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.CodicePagamento = New System.Windows.Forms.TextBox()
        Me.DescrizionePagamento = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Soggetto = New System.Windows.Forms.ComboBox()
        Me.ImmagineDisabilitato = New System.Windows.Forms.PictureBox()
        Me.Immagine = New System.Windows.Forms.PictureBox()
        Me.ImmagineAutomatico = New System.Windows.Forms.PictureBox()
        Me.ImmagineManuale = New System.Windows.Forms.PictureBox()
        Me.ResetCampi = New System.Windows.Forms.Button()
        Me.Indice = New System.Windows.Forms.TextBox()
        Me.Inserisci = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.LabelDataAl = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelTotaliGenerali = New System.Windows.Forms.Label()
        Me.TotaleUscite = New System.Windows.Forms.TextBox()
        Me.Saldo = New System.Windows.Forms.TextBox()
        Me.TotaleEntrate = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TotaleUsciteVisualizzate = New System.Windows.Forms.TextBox()
        Me.TotaleSaldoVisualizzati = New System.Windows.Forms.TextBox()
        Me.TotaleEntrateVisualizzate = New System.Windows.Forms.TextBox()
        Me.Uscite = New System.Windows.Forms.TextBox()
        Me.Entrate = New System.Windows.Forms.TextBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.Conto = New System.Windows.Forms.ComboBox()
        Me.Descrizione = New System.Windows.Forms.TextBox()
        Me.Data = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DataSaldoConto = New System.Windows.Forms.TextBox()
        Me.SaldoInizialeConto = New System.Windows.Forms.TextBox()
        Me.LabelNumeroConti = New System.Windows.Forms.Label()
        Me.ResetCampiConto = New System.Windows.Forms.Button()
        Me.IndiceConto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.InserisciConto = New System.Windows.Forms.Button()
        Me.NomeConto = New System.Windows.Forms.TextBox()
        Me.GrigliaConti = New System.Windows.Forms.DataGridView()
        Me.Tipo = New System.Windows.Forms.ComboBox()
        Me.SoggettoRic = New System.Windows.Forms.TextBox()
        Me.DescrizioneRic = New System.Windows.Forms.TextBox()
        Me.ContoRic = New System.Windows.Forms.ComboBox()
        Me.ResetDalAl = New System.Windows.Forms.Button()
        Me.Mese = New System.Windows.Forms.ComboBox()
        Me.Dal = New System.Windows.Forms.TextBox()
        Me.Anno = New System.Windows.Forms.ComboBox()
        Me.MeseCorrente = New System.Windows.Forms.Button()
        Me.Al = New System.Windows.Forms.TextBox()
        Me.DisabilitaCreazioneAutomaticaMovimenti = New System.Windows.Forms.CheckBox()
        Me.DataInizioPrimaNota = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LabelSaldoInizialeConto = New System.Windows.Forms.Label()
        Me.ApriTabellaConti = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelAl = New System.Windows.Forms.Label()
        Me.LabelDal = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.LabelSoggetto = New System.Windows.Forms.Label()
        Me.LabelDescrizione = New System.Windows.Forms.Label()
        Me.Ordinamento = New System.Windows.Forms.ComboBox()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CodiceTipoPagamento = New System.Windows.Forms.TextBox()
        Me.TipoPagamento = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GrigliaTotali = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.ImmagineDisabilitato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Immagine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineAutomatico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineManuale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GrigliaConti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrigliaTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 32)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(1066, 592)
        Me.Griglia.TabIndex = 146
        Me.Griglia.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.CodicePagamento)
        Me.GroupBox8.Controls.Add(Me.DescrizionePagamento)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.Soggetto)
        Me.GroupBox8.Controls.Add(Me.ImmagineDisabilitato)
        Me.GroupBox8.Controls.Add(Me.Immagine)
        Me.GroupBox8.Controls.Add(Me.ImmagineAutomatico)
        Me.GroupBox8.Controls.Add(Me.ImmagineManuale)
        Me.GroupBox8.Controls.Add(Me.ResetCampi)
        Me.GroupBox8.Controls.Add(Me.Indice)
        Me.GroupBox8.Controls.Add(Me.Inserisci)
        Me.GroupBox8.Controls.Add(Me.GroupBox11)
        Me.GroupBox8.Controls.Add(Me.GroupBox10)
        Me.GroupBox8.Controls.Add(Me.Uscite)
        Me.GroupBox8.Controls.Add(Me.Entrate)
        Me.GroupBox8.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox8.Controls.Add(Me.Conto)
        Me.GroupBox8.Controls.Add(Me.Descrizione)
        Me.GroupBox8.Controls.Add(Me.Data)
        Me.GroupBox8.Controls.Add(Me.Griglia)
        Me.GroupBox8.Location = New System.Drawing.Point(190, 55)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(1070, 627)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        '
        'CodicePagamento
        '
        Me.CodicePagamento.Enabled = False
        Me.CodicePagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamento.Location = New System.Drawing.Point(203, 8)
        Me.CodicePagamento.MaxLength = 255
        Me.CodicePagamento.Multiline = True
        Me.CodicePagamento.Name = "CodicePagamento"
        Me.CodicePagamento.ReadOnly = True
        Me.CodicePagamento.Size = New System.Drawing.Size(35, 23)
        Me.CodicePagamento.TabIndex = 559
        '
        'DescrizionePagamento
        '
        Me.DescrizionePagamento.BackColor = System.Drawing.Color.White
        Me.DescrizionePagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DescrizionePagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizionePagamento.FormattingEnabled = True
        Me.DescrizionePagamento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescrizionePagamento.IntegralHeight = False
        Me.DescrizionePagamento.ItemHeight = 15
        Me.DescrizionePagamento.Location = New System.Drawing.Point(239, 8)
        Me.DescrizionePagamento.MaxLength = 255
        Me.DescrizionePagamento.Name = "DescrizionePagamento"
        Me.DescrizionePagamento.Size = New System.Drawing.Size(186, 23)
        Me.DescrizionePagamento.TabIndex = 2
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(392, 226)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(173, 102)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "(Attenzione, disabilitando la creazione automatica dei movimenti, Sollerix non cre" & _
            "erà più automaticamente i movimenti in prima nota ogni qual volta verrà saldato " & _
            "un documento o una scadenza...)"
        Me.Label11.Visible = False
        '
        'Soggetto
        '
        Me.Soggetto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Soggetto.BackColor = System.Drawing.Color.White
        Me.Soggetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Soggetto.FormattingEnabled = True
        Me.Soggetto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Soggetto.ItemHeight = 15
        Me.Soggetto.Location = New System.Drawing.Point(572, 8)
        Me.Soggetto.MaxDropDownItems = 30
        Me.Soggetto.MaxLength = 255
        Me.Soggetto.Name = "Soggetto"
        Me.Soggetto.Size = New System.Drawing.Size(239, 23)
        Me.Soggetto.TabIndex = 4
        '
        'ImmagineDisabilitato
        '
        Me.ImmagineDisabilitato.Image = CType(resources.GetObject("ImmagineDisabilitato.Image"), System.Drawing.Image)
        Me.ImmagineDisabilitato.Location = New System.Drawing.Point(25, 83)
        Me.ImmagineDisabilitato.Name = "ImmagineDisabilitato"
        Me.ImmagineDisabilitato.Size = New System.Drawing.Size(9, 9)
        Me.ImmagineDisabilitato.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineDisabilitato.TabIndex = 163
        Me.ImmagineDisabilitato.TabStop = False
        Me.ImmagineDisabilitato.Visible = False
        '
        'Immagine
        '
        Me.Immagine.Image = CType(resources.GetObject("Immagine.Image"), System.Drawing.Image)
        Me.Immagine.Location = New System.Drawing.Point(2, 9)
        Me.Immagine.Name = "Immagine"
        Me.Immagine.Size = New System.Drawing.Size(20, 20)
        Me.Immagine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Immagine.TabIndex = 161
        Me.Immagine.TabStop = False
        '
        'ImmagineAutomatico
        '
        Me.ImmagineAutomatico.Image = CType(resources.GetObject("ImmagineAutomatico.Image"), System.Drawing.Image)
        Me.ImmagineAutomatico.Location = New System.Drawing.Point(67, 83)
        Me.ImmagineAutomatico.Name = "ImmagineAutomatico"
        Me.ImmagineAutomatico.Size = New System.Drawing.Size(9, 9)
        Me.ImmagineAutomatico.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAutomatico.TabIndex = 160
        Me.ImmagineAutomatico.TabStop = False
        Me.ImmagineAutomatico.Visible = False
        '
        'ImmagineManuale
        '
        Me.ImmagineManuale.Image = CType(resources.GetObject("ImmagineManuale.Image"), System.Drawing.Image)
        Me.ImmagineManuale.Location = New System.Drawing.Point(45, 83)
        Me.ImmagineManuale.Name = "ImmagineManuale"
        Me.ImmagineManuale.Size = New System.Drawing.Size(20, 20)
        Me.ImmagineManuale.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineManuale.TabIndex = 159
        Me.ImmagineManuale.TabStop = False
        Me.ImmagineManuale.Visible = False
        '
        'ResetCampi
        '
        Me.ResetCampi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCampi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampi.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ResetCampi.Image = CType(resources.GetObject("ResetCampi.Image"), System.Drawing.Image)
        Me.ResetCampi.Location = New System.Drawing.Point(1044, 7)
        Me.ResetCampi.Name = "ResetCampi"
        Me.ResetCampi.Size = New System.Drawing.Size(25, 25)
        Me.ResetCampi.TabIndex = 158
        Me.ResetCampi.TabStop = False
        Me.ResetCampi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ResetCampi.UseVisualStyleBackColor = True
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.Location = New System.Drawing.Point(24, 49)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(44, 20)
        Me.Indice.TabIndex = 157
        Me.Indice.Visible = False
        '
        'Inserisci
        '
        Me.Inserisci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Inserisci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Inserisci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inserisci.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Inserisci.Location = New System.Drawing.Point(973, 7)
        Me.Inserisci.Name = "Inserisci"
        Me.Inserisci.Size = New System.Drawing.Size(72, 25)
        Me.Inserisci.TabIndex = 7
        Me.Inserisci.Text = "Inserisci"
        Me.Inserisci.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Inserisci.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.LabelDataAl)
        Me.GroupBox11.Controls.Add(Me.Label2)
        Me.GroupBox11.Controls.Add(Me.LabelTotaliGenerali)
        Me.GroupBox11.Controls.Add(Me.TotaleUscite)
        Me.GroupBox11.Controls.Add(Me.Saldo)
        Me.GroupBox11.Controls.Add(Me.TotaleEntrate)
        Me.GroupBox11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(52, 321)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(181, 90)
        Me.GroupBox11.TabIndex = 173
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Visible = False
        '
        'LabelDataAl
        '
        Me.LabelDataAl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDataAl.AutoSize = True
        Me.LabelDataAl.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelDataAl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDataAl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDataAl.ForeColor = System.Drawing.Color.DimGray
        Me.LabelDataAl.Location = New System.Drawing.Point(55, 9)
        Me.LabelDataAl.Name = "LabelDataAl"
        Me.LabelDataAl.Size = New System.Drawing.Size(16, 15)
        Me.LabelDataAl.TabIndex = 269
        Me.LabelDataAl.Text = "..."
        Me.LabelDataAl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(2, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(177, 16)
        Me.Label2.TabIndex = 268
        Me.Label2.Text = "Saldo"
        '
        'LabelTotaliGenerali
        '
        Me.LabelTotaliGenerali.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTotaliGenerali.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelTotaliGenerali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotaliGenerali.ForeColor = System.Drawing.Color.Gray
        Me.LabelTotaliGenerali.Location = New System.Drawing.Point(2, 9)
        Me.LabelTotaliGenerali.Name = "LabelTotaliGenerali"
        Me.LabelTotaliGenerali.Size = New System.Drawing.Size(177, 16)
        Me.LabelTotaliGenerali.TabIndex = 267
        Me.LabelTotaliGenerali.Text = "Totali al:"
        '
        'TotaleUscite
        '
        Me.TotaleUscite.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotaleUscite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleUscite.Location = New System.Drawing.Point(89, 26)
        Me.TotaleUscite.MaxLength = 255
        Me.TotaleUscite.Name = "TotaleUscite"
        Me.TotaleUscite.ReadOnly = True
        Me.TotaleUscite.Size = New System.Drawing.Size(90, 21)
        Me.TotaleUscite.TabIndex = 157
        Me.TotaleUscite.TabStop = False
        Me.TotaleUscite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Saldo
        '
        Me.Saldo.BackColor = System.Drawing.Color.White
        Me.Saldo.Location = New System.Drawing.Point(2, 66)
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Size = New System.Drawing.Size(177, 21)
        Me.Saldo.TabIndex = 2
        Me.Saldo.TabStop = False
        Me.Saldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleEntrate
        '
        Me.TotaleEntrate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotaleEntrate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleEntrate.Location = New System.Drawing.Point(2, 26)
        Me.TotaleEntrate.MaxLength = 255
        Me.TotaleEntrate.Name = "TotaleEntrate"
        Me.TotaleEntrate.ReadOnly = True
        Me.TotaleEntrate.Size = New System.Drawing.Size(86, 21)
        Me.TotaleEntrate.TabIndex = 156
        Me.TotaleEntrate.TabStop = False
        Me.TotaleEntrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label5)
        Me.GroupBox10.Controls.Add(Me.Label10)
        Me.GroupBox10.Controls.Add(Me.TotaleUsciteVisualizzate)
        Me.GroupBox10.Controls.Add(Me.TotaleSaldoVisualizzati)
        Me.GroupBox10.Controls.Add(Me.TotaleEntrateVisualizzate)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(52, 408)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(181, 90)
        Me.GroupBox10.TabIndex = 174
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Visible = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkGray
        Me.Label5.Location = New System.Drawing.Point(2, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(177, 16)
        Me.Label5.TabIndex = 269
        Me.Label5.Text = "Saldo"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(2, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(177, 16)
        Me.Label10.TabIndex = 267
        Me.Label10.Text = "Totali Visualizzati"
        '
        'TotaleUsciteVisualizzate
        '
        Me.TotaleUsciteVisualizzate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotaleUsciteVisualizzate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleUsciteVisualizzate.Location = New System.Drawing.Point(89, 26)
        Me.TotaleUsciteVisualizzate.MaxLength = 255
        Me.TotaleUsciteVisualizzate.Name = "TotaleUsciteVisualizzate"
        Me.TotaleUsciteVisualizzate.ReadOnly = True
        Me.TotaleUsciteVisualizzate.Size = New System.Drawing.Size(90, 21)
        Me.TotaleUsciteVisualizzate.TabIndex = 157
        Me.TotaleUsciteVisualizzate.TabStop = False
        Me.TotaleUsciteVisualizzate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleSaldoVisualizzati
        '
        Me.TotaleSaldoVisualizzati.BackColor = System.Drawing.Color.White
        Me.TotaleSaldoVisualizzati.Location = New System.Drawing.Point(2, 66)
        Me.TotaleSaldoVisualizzati.Name = "TotaleSaldoVisualizzati"
        Me.TotaleSaldoVisualizzati.ReadOnly = True
        Me.TotaleSaldoVisualizzati.Size = New System.Drawing.Size(177, 21)
        Me.TotaleSaldoVisualizzati.TabIndex = 2
        Me.TotaleSaldoVisualizzati.TabStop = False
        Me.TotaleSaldoVisualizzati.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleEntrateVisualizzate
        '
        Me.TotaleEntrateVisualizzate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotaleEntrateVisualizzate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleEntrateVisualizzate.Location = New System.Drawing.Point(2, 26)
        Me.TotaleEntrateVisualizzate.MaxLength = 255
        Me.TotaleEntrateVisualizzate.Name = "TotaleEntrateVisualizzate"
        Me.TotaleEntrateVisualizzate.ReadOnly = True
        Me.TotaleEntrateVisualizzate.Size = New System.Drawing.Size(86, 21)
        Me.TotaleEntrateVisualizzate.TabIndex = 156
        Me.TotaleEntrateVisualizzate.TabStop = False
        Me.TotaleEntrateVisualizzate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Uscite
        '
        Me.Uscite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Uscite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Uscite.Location = New System.Drawing.Point(893, 8)
        Me.Uscite.MaxLength = 255
        Me.Uscite.Multiline = True
        Me.Uscite.Name = "Uscite"
        Me.Uscite.Size = New System.Drawing.Size(80, 23)
        Me.Uscite.TabIndex = 6
        Me.Uscite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Entrate
        '
        Me.Entrate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Entrate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Entrate.Location = New System.Drawing.Point(812, 8)
        Me.Entrate.MaxLength = 255
        Me.Entrate.Multiline = True
        Me.Entrate.Name = "Entrate"
        Me.Entrate.Size = New System.Drawing.Size(80, 23)
        Me.Entrate.TabIndex = 5
        Me.Entrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(52, 105)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 153
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'Conto
        '
        Me.Conto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Conto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Conto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Conto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conto.FormattingEnabled = True
        Me.Conto.IntegralHeight = False
        Me.Conto.Location = New System.Drawing.Point(102, 8)
        Me.Conto.Name = "Conto"
        Me.Conto.Size = New System.Drawing.Size(100, 23)
        Me.Conto.TabIndex = 1
        '
        'Descrizione
        '
        Me.Descrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Descrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione.Location = New System.Drawing.Point(426, 8)
        Me.Descrizione.MaxLength = 255
        Me.Descrizione.Multiline = True
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Size = New System.Drawing.Size(145, 23)
        Me.Descrizione.TabIndex = 3
        '
        'Data
        '
        Me.Data.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data.Location = New System.Drawing.Point(25, 8)
        Me.Data.MaxLength = 255
        Me.Data.Multiline = True
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(76, 23)
        Me.Data.TabIndex = 0
        Me.Data.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.DataSaldoConto)
        Me.GroupBox1.Controls.Add(Me.SaldoInizialeConto)
        Me.GroupBox1.Controls.Add(Me.LabelNumeroConti)
        Me.GroupBox1.Controls.Add(Me.ResetCampiConto)
        Me.GroupBox1.Controls.Add(Me.IndiceConto)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.InserisciConto)
        Me.GroupBox1.Controls.Add(Me.NomeConto)
        Me.GroupBox1.Controls.Add(Me.GrigliaConti)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.Location = New System.Drawing.Point(1293, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 127)
        Me.GroupBox1.TabIndex = 169
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'DataSaldoConto
        '
        Me.DataSaldoConto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataSaldoConto.Location = New System.Drawing.Point(195, 29)
        Me.DataSaldoConto.MaxLength = 255
        Me.DataSaldoConto.Name = "DataSaldoConto"
        Me.DataSaldoConto.Size = New System.Drawing.Size(75, 21)
        Me.DataSaldoConto.TabIndex = 2
        Me.DataSaldoConto.TabStop = False
        Me.DataSaldoConto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SaldoInizialeConto
        '
        Me.SaldoInizialeConto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaldoInizialeConto.Location = New System.Drawing.Point(119, 29)
        Me.SaldoInizialeConto.MaxLength = 255
        Me.SaldoInizialeConto.Name = "SaldoInizialeConto"
        Me.SaldoInizialeConto.Size = New System.Drawing.Size(75, 21)
        Me.SaldoInizialeConto.TabIndex = 1
        Me.SaldoInizialeConto.TabStop = False
        Me.SaldoInizialeConto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelNumeroConti
        '
        Me.LabelNumeroConti.BackColor = System.Drawing.Color.Silver
        Me.LabelNumeroConti.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroConti.ForeColor = System.Drawing.Color.White
        Me.LabelNumeroConti.Location = New System.Drawing.Point(232, 12)
        Me.LabelNumeroConti.Name = "LabelNumeroConti"
        Me.LabelNumeroConti.Size = New System.Drawing.Size(86, 13)
        Me.LabelNumeroConti.TabIndex = 160
        Me.LabelNumeroConti.Text = "N° conti:"
        Me.LabelNumeroConti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ResetCampiConto
        '
        Me.ResetCampiConto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiConto.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiConto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ResetCampiConto.Image = CType(resources.GetObject("ResetCampiConto.Image"), System.Drawing.Image)
        Me.ResetCampiConto.Location = New System.Drawing.Point(300, 28)
        Me.ResetCampiConto.Name = "ResetCampiConto"
        Me.ResetCampiConto.Size = New System.Drawing.Size(25, 23)
        Me.ResetCampiConto.TabIndex = 159
        Me.ResetCampiConto.TabStop = False
        Me.ResetCampiConto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ResetCampiConto.UseVisualStyleBackColor = True
        '
        'IndiceConto
        '
        Me.IndiceConto.BackColor = System.Drawing.Color.Red
        Me.IndiceConto.Location = New System.Drawing.Point(274, 63)
        Me.IndiceConto.Name = "IndiceConto"
        Me.IndiceConto.Size = New System.Drawing.Size(44, 21)
        Me.IndiceConto.TabIndex = 158
        Me.IndiceConto.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(5, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(319, 16)
        Me.Label1.TabIndex = 147
        Me.Label1.Text = "CONTI"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InserisciConto
        '
        Me.InserisciConto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciConto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciConto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InserisciConto.Location = New System.Drawing.Point(270, 28)
        Me.InserisciConto.Name = "InserisciConto"
        Me.InserisciConto.Size = New System.Drawing.Size(31, 23)
        Me.InserisciConto.TabIndex = 3
        Me.InserisciConto.TabStop = False
        Me.InserisciConto.Text = "»"
        Me.InserisciConto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.InserisciConto.UseVisualStyleBackColor = True
        '
        'NomeConto
        '
        Me.NomeConto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeConto.Location = New System.Drawing.Point(6, 29)
        Me.NomeConto.Name = "NomeConto"
        Me.NomeConto.Size = New System.Drawing.Size(112, 21)
        Me.NomeConto.TabIndex = 0
        Me.NomeConto.TabStop = False
        '
        'GrigliaConti
        '
        Me.GrigliaConti.AllowUserToAddRows = False
        Me.GrigliaConti.AllowUserToDeleteRows = False
        Me.GrigliaConti.AllowUserToResizeColumns = False
        Me.GrigliaConti.AllowUserToResizeRows = False
        Me.GrigliaConti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaConti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaConti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaConti.DefaultCellStyle = DataGridViewCellStyle3
        Me.GrigliaConti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaConti.Location = New System.Drawing.Point(6, 51)
        Me.GrigliaConti.Name = "GrigliaConti"
        Me.GrigliaConti.RowHeadersVisible = False
        Me.GrigliaConti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaConti.Size = New System.Drawing.Size(318, 69)
        Me.GrigliaConti.TabIndex = 146
        Me.GrigliaConti.TabStop = False
        '
        'Tipo
        '
        Me.Tipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tipo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tipo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tipo.FormattingEnabled = True
        Me.Tipo.IntegralHeight = False
        Me.Tipo.Items.AddRange(New Object() {"", "Manuali", "Automatici"})
        Me.Tipo.Location = New System.Drawing.Point(2, 25)
        Me.Tipo.Name = "Tipo"
        Me.Tipo.Size = New System.Drawing.Size(177, 23)
        Me.Tipo.TabIndex = 150
        Me.Tipo.TabStop = False
        '
        'SoggettoRic
        '
        Me.SoggettoRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoggettoRic.Location = New System.Drawing.Point(2, 31)
        Me.SoggettoRic.MaxLength = 255
        Me.SoggettoRic.Name = "SoggettoRic"
        Me.SoggettoRic.Size = New System.Drawing.Size(177, 21)
        Me.SoggettoRic.TabIndex = 1
        Me.SoggettoRic.TabStop = False
        '
        'DescrizioneRic
        '
        Me.DescrizioneRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneRic.Location = New System.Drawing.Point(2, 9)
        Me.DescrizioneRic.MaxLength = 255
        Me.DescrizioneRic.Name = "DescrizioneRic"
        Me.DescrizioneRic.Size = New System.Drawing.Size(177, 21)
        Me.DescrizioneRic.TabIndex = 1
        Me.DescrizioneRic.TabStop = False
        '
        'ContoRic
        '
        Me.ContoRic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContoRic.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ContoRic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ContoRic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ContoRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContoRic.FormattingEnabled = True
        Me.ContoRic.IntegralHeight = False
        Me.ContoRic.Location = New System.Drawing.Point(2, 28)
        Me.ContoRic.Name = "ContoRic"
        Me.ContoRic.Size = New System.Drawing.Size(144, 23)
        Me.ContoRic.TabIndex = 150
        Me.ContoRic.TabStop = False
        '
        'ResetDalAl
        '
        Me.ResetDalAl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetDalAl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDalAl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetDalAl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ResetDalAl.Image = CType(resources.GetObject("ResetDalAl.Image"), System.Drawing.Image)
        Me.ResetDalAl.Location = New System.Drawing.Point(155, 71)
        Me.ResetDalAl.Name = "ResetDalAl"
        Me.ResetDalAl.Size = New System.Drawing.Size(25, 25)
        Me.ResetDalAl.TabIndex = 174
        Me.ResetDalAl.TabStop = False
        Me.ResetDalAl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ResetDalAl.UseVisualStyleBackColor = True
        '
        'Mese
        '
        Me.Mese.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Mese.BackColor = System.Drawing.Color.White
        Me.Mese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mese.FormattingEnabled = True
        Me.Mese.IntegralHeight = False
        Me.Mese.Items.AddRange(New Object() {"", "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.Mese.Location = New System.Drawing.Point(2, 48)
        Me.Mese.Name = "Mese"
        Me.Mese.Size = New System.Drawing.Size(177, 23)
        Me.Mese.TabIndex = 173
        Me.Mese.TabStop = False
        '
        'Dal
        '
        Me.Dal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dal.BackColor = System.Drawing.Color.White
        Me.Dal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dal.Location = New System.Drawing.Point(2, 26)
        Me.Dal.Name = "Dal"
        Me.Dal.Size = New System.Drawing.Size(86, 21)
        Me.Dal.TabIndex = 547
        Me.Dal.TabStop = False
        Me.Dal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Anno
        '
        Me.Anno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Anno.BackColor = System.Drawing.Color.White
        Me.Anno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Anno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anno.FormattingEnabled = True
        Me.Anno.IntegralHeight = False
        Me.Anno.Location = New System.Drawing.Point(2, 72)
        Me.Anno.Name = "Anno"
        Me.Anno.Size = New System.Drawing.Size(64, 23)
        Me.Anno.TabIndex = 2
        Me.Anno.TabStop = False
        '
        'MeseCorrente
        '
        Me.MeseCorrente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MeseCorrente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MeseCorrente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MeseCorrente.Location = New System.Drawing.Point(66, 71)
        Me.MeseCorrente.Name = "MeseCorrente"
        Me.MeseCorrente.Size = New System.Drawing.Size(90, 25)
        Me.MeseCorrente.TabIndex = 173
        Me.MeseCorrente.TabStop = False
        Me.MeseCorrente.Text = "Mese corr."
        Me.MeseCorrente.UseVisualStyleBackColor = True
        '
        'Al
        '
        Me.Al.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Al.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Al.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Al.Location = New System.Drawing.Point(89, 26)
        Me.Al.Name = "Al"
        Me.Al.Size = New System.Drawing.Size(90, 21)
        Me.Al.TabIndex = 1
        Me.Al.TabStop = False
        Me.Al.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DisabilitaCreazioneAutomaticaMovimenti
        '
        Me.DisabilitaCreazioneAutomaticaMovimenti.AutoSize = True
        Me.DisabilitaCreazioneAutomaticaMovimenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DisabilitaCreazioneAutomaticaMovimenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisabilitaCreazioneAutomaticaMovimenti.ForeColor = System.Drawing.Color.Maroon
        Me.DisabilitaCreazioneAutomaticaMovimenti.Location = New System.Drawing.Point(5, 51)
        Me.DisabilitaCreazioneAutomaticaMovimenti.Name = "DisabilitaCreazioneAutomaticaMovimenti"
        Me.DisabilitaCreazioneAutomaticaMovimenti.Size = New System.Drawing.Size(144, 19)
        Me.DisabilitaCreazioneAutomaticaMovimenti.TabIndex = 0
        Me.DisabilitaCreazioneAutomaticaMovimenti.TabStop = False
        Me.DisabilitaCreazioneAutomaticaMovimenti.Text = "Disabilita Prima Nota"
        Me.DisabilitaCreazioneAutomaticaMovimenti.UseVisualStyleBackColor = True
        '
        'DataInizioPrimaNota
        '
        Me.DataInizioPrimaNota.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataInizioPrimaNota.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataInizioPrimaNota.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataInizioPrimaNota.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataInizioPrimaNota.Location = New System.Drawing.Point(2, 27)
        Me.DataInizioPrimaNota.Name = "DataInizioPrimaNota"
        Me.DataInizioPrimaNota.Size = New System.Drawing.Size(177, 21)
        Me.DataInizioPrimaNota.TabIndex = 159
        Me.DataInizioPrimaNota.TabStop = False
        Me.DataInizioPrimaNota.Text = "01/01/2013"
        Me.DataInizioPrimaNota.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LabelSaldoInizialeConto)
        Me.GroupBox4.Controls.Add(Me.ApriTabellaConti)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.ContoRic)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(181, 54)
        Me.GroupBox4.TabIndex = 266
        Me.GroupBox4.TabStop = False
        '
        'LabelSaldoInizialeConto
        '
        Me.LabelSaldoInizialeConto.BackColor = System.Drawing.Color.White
        Me.LabelSaldoInizialeConto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelSaldoInizialeConto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSaldoInizialeConto.ForeColor = System.Drawing.Color.DimGray
        Me.LabelSaldoInizialeConto.Location = New System.Drawing.Point(47, 11)
        Me.LabelSaldoInizialeConto.Name = "LabelSaldoInizialeConto"
        Me.LabelSaldoInizialeConto.Size = New System.Drawing.Size(130, 15)
        Me.LabelSaldoInizialeConto.TabIndex = 270
        Me.LabelSaldoInizialeConto.Text = "..."
        Me.LabelSaldoInizialeConto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelSaldoInizialeConto.Visible = False
        '
        'ApriTabellaConti
        '
        Me.ApriTabellaConti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApriTabellaConti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriTabellaConti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriTabellaConti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ApriTabellaConti.Location = New System.Drawing.Point(146, 27)
        Me.ApriTabellaConti.Name = "ApriTabellaConti"
        Me.ApriTabellaConti.Size = New System.Drawing.Size(34, 25)
        Me.ApriTabellaConti.TabIndex = 266
        Me.ApriTabellaConti.TabStop = False
        Me.ApriTabellaConti.Text = "... «"
        Me.ApriTabellaConti.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ApriTabellaConti.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(3, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(175, 15)
        Me.Label3.TabIndex = 265
        Me.Label3.Text = "Conto"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Tipo)
        Me.GroupBox12.Controls.Add(Me.Label12)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox12.Location = New System.Drawing.Point(4, 105)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(181, 51)
        Me.GroupBox12.TabIndex = 267
        Me.GroupBox12.TabStop = False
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
        Me.Label12.Size = New System.Drawing.Size(177, 15)
        Me.Label12.TabIndex = 265
        Me.Label12.Text = "Tipo"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LabelAl)
        Me.GroupBox3.Controls.Add(Me.LabelDal)
        Me.GroupBox3.Controls.Add(Me.ResetDalAl)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Dal)
        Me.GroupBox3.Controls.Add(Me.MeseCorrente)
        Me.GroupBox3.Controls.Add(Me.Al)
        Me.GroupBox3.Controls.Add(Me.Anno)
        Me.GroupBox3.Controls.Add(Me.Mese)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox3.Location = New System.Drawing.Point(4, 201)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(181, 98)
        Me.GroupBox3.TabIndex = 268
        Me.GroupBox3.TabStop = False
        '
        'LabelAl
        '
        Me.LabelAl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelAl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAl.ForeColor = System.Drawing.Color.Silver
        Me.LabelAl.Location = New System.Drawing.Point(92, 27)
        Me.LabelAl.Name = "LabelAl"
        Me.LabelAl.Size = New System.Drawing.Size(84, 18)
        Me.LabelAl.TabIndex = 549
        Me.LabelAl.Text = "Al ..."
        Me.LabelAl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDal
        '
        Me.LabelDal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDal.BackColor = System.Drawing.Color.White
        Me.LabelDal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDal.ForeColor = System.Drawing.Color.Silver
        Me.LabelDal.Location = New System.Drawing.Point(4, 27)
        Me.LabelDal.Name = "LabelDal"
        Me.LabelDal.Size = New System.Drawing.Size(81, 18)
        Me.LabelDal.TabIndex = 548
        Me.LabelDal.Text = "Dal ..."
        Me.LabelDal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Label13.Size = New System.Drawing.Size(177, 16)
        Me.Label13.TabIndex = 265
        Me.Label13.Text = "Periodo"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.LabelSoggetto)
        Me.GroupBox14.Controls.Add(Me.LabelDescrizione)
        Me.GroupBox14.Controls.Add(Me.Ordinamento)
        Me.GroupBox14.Controls.Add(Me.SoggettoRic)
        Me.GroupBox14.Controls.Add(Me.DescrizioneRic)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox14.Location = New System.Drawing.Point(4, 295)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(181, 79)
        Me.GroupBox14.TabIndex = 269
        Me.GroupBox14.TabStop = False
        '
        'LabelSoggetto
        '
        Me.LabelSoggetto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelSoggetto.BackColor = System.Drawing.Color.White
        Me.LabelSoggetto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelSoggetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSoggetto.ForeColor = System.Drawing.Color.Silver
        Me.LabelSoggetto.Location = New System.Drawing.Point(4, 32)
        Me.LabelSoggetto.Name = "LabelSoggetto"
        Me.LabelSoggetto.Size = New System.Drawing.Size(172, 18)
        Me.LabelSoggetto.TabIndex = 268
        Me.LabelSoggetto.Text = "Soggetto ..."
        Me.LabelSoggetto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDescrizione
        '
        Me.LabelDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizione.BackColor = System.Drawing.Color.White
        Me.LabelDescrizione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizione.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizione.Location = New System.Drawing.Point(4, 10)
        Me.LabelDescrizione.Name = "LabelDescrizione"
        Me.LabelDescrizione.Size = New System.Drawing.Size(172, 18)
        Me.LabelDescrizione.TabIndex = 267
        Me.LabelDescrizione.Text = "Descrizione ..."
        Me.LabelDescrizione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Ordinamento
        '
        Me.Ordinamento.BackColor = System.Drawing.Color.White
        Me.Ordinamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Ordinamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ordinamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ordinamento.FormattingEnabled = True
        Me.Ordinamento.Items.AddRange(New Object() {"Decrescente", "Crescente"})
        Me.Ordinamento.Location = New System.Drawing.Point(2, 53)
        Me.Ordinamento.Name = "Ordinamento"
        Me.Ordinamento.Size = New System.Drawing.Size(177, 23)
        Me.Ordinamento.TabIndex = 174
        Me.Ordinamento.TabStop = False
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
        Me.MenuStrip2.TabIndex = 282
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
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(936, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(265, 43)
        Me.LabelMenuTitolo.TabIndex = 295
        Me.LabelMenuTitolo.Text = "» prima nota ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 296
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.DisabilitaCreazioneAutomaticaMovimenti)
        Me.GroupBox6.Controls.Add(Me.DataInizioPrimaNota)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox6.Location = New System.Drawing.Point(4, 610)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(181, 72)
        Me.GroupBox6.TabIndex = 297
        Me.GroupBox6.TabStop = False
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
        Me.Label4.Size = New System.Drawing.Size(177, 16)
        Me.Label4.TabIndex = 268
        Me.Label4.Text = "Inizio Prima Nota"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CodiceTipoPagamento)
        Me.GroupBox2.Controls.Add(Me.TipoPagamento)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox2.Location = New System.Drawing.Point(4, 153)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(181, 51)
        Me.GroupBox2.TabIndex = 298
        Me.GroupBox2.TabStop = False
        '
        'CodiceTipoPagamento
        '
        Me.CodiceTipoPagamento.Enabled = False
        Me.CodiceTipoPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceTipoPagamento.Location = New System.Drawing.Point(50, 25)
        Me.CodiceTipoPagamento.MaxLength = 255
        Me.CodiceTipoPagamento.Multiline = True
        Me.CodiceTipoPagamento.Name = "CodiceTipoPagamento"
        Me.CodiceTipoPagamento.ReadOnly = True
        Me.CodiceTipoPagamento.Size = New System.Drawing.Size(35, 23)
        Me.CodiceTipoPagamento.TabIndex = 560
        Me.CodiceTipoPagamento.Visible = False
        '
        'TipoPagamento
        '
        Me.TipoPagamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TipoPagamento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TipoPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoPagamento.FormattingEnabled = True
        Me.TipoPagamento.IntegralHeight = False
        Me.TipoPagamento.Items.AddRange(New Object() {"", "Manuali", "Automatici"})
        Me.TipoPagamento.Location = New System.Drawing.Point(2, 25)
        Me.TipoPagamento.Name = "TipoPagamento"
        Me.TipoPagamento.Size = New System.Drawing.Size(177, 23)
        Me.TipoPagamento.TabIndex = 150
        Me.TipoPagamento.TabStop = False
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
        Me.Label6.Size = New System.Drawing.Size(177, 15)
        Me.Label6.TabIndex = 265
        Me.Label6.Text = "Tipo Pagamento"
        '
        'GrigliaTotali
        '
        Me.GrigliaTotali.AllowUserToAddRows = False
        Me.GrigliaTotali.AllowUserToDeleteRows = False
        Me.GrigliaTotali.AllowUserToResizeRows = False
        Me.GrigliaTotali.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaTotali.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaTotali.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaTotali.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaTotali.ColumnHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTotali.DefaultCellStyle = DataGridViewCellStyle4
        Me.GrigliaTotali.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTotali.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaTotali.Location = New System.Drawing.Point(2, 26)
        Me.GrigliaTotali.Name = "GrigliaTotali"
        Me.GrigliaTotali.RowHeadersVisible = False
        Me.GrigliaTotali.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTotali.Size = New System.Drawing.Size(177, 214)
        Me.GrigliaTotali.TabIndex = 299
        Me.GrigliaTotali.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.GrigliaTotali)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(4, 370)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(181, 243)
        Me.GroupBox5.TabIndex = 299
        Me.GroupBox5.TabStop = False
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
        Me.Label9.Size = New System.Drawing.Size(177, 16)
        Me.Label9.TabIndex = 267
        Me.Label9.Text = "Totali"
        '
        'F_PrimaNota
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_PrimaNota"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Prima Nota"
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.ImmagineDisabilitato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Immagine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineAutomatico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineManuale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GrigliaConti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.GrigliaTotali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
