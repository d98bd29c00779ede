Partial Class F_Scadenzario
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Scadenzario))
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.SelezionaTutte = New System.Windows.Forms.Button()
        Me.ColoreCheck = New System.Windows.Forms.TextBox()
        Me.DeselezionaTutte = New System.Windows.Forms.Button()
        Me.Indice = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.PagatoSaldo = New System.Windows.Forms.TextBox()
        Me.PagatoAvere = New System.Windows.Forms.TextBox()
        Me.PagatoDare = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ResiduoSaldo = New System.Windows.Forms.TextBox()
        Me.ResiduoAvere = New System.Windows.Forms.TextBox()
        Me.ResiduoDare = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Saldo = New System.Windows.Forms.TextBox()
        Me.TotaleAvere = New System.Windows.Forms.TextBox()
        Me.TotaleDare = New System.Windows.Forms.TextBox()
        Me.Anagrafica = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TutteClientiFornitori = New System.Windows.Forms.RadioButton()
        Me.SoloClienti = New System.Windows.Forms.RadioButton()
        Me.SoloFornitori = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TutteDareAvere = New System.Windows.Forms.RadioButton()
        Me.SoloAvere = New System.Windows.Forms.RadioButton()
        Me.SoloDare = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TutteVisibiliNascoste = New System.Windows.Forms.RadioButton()
        Me.Nascoste = New System.Windows.Forms.RadioButton()
        Me.Visibili = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Tutte = New System.Windows.Forms.RadioButton()
        Me.Insolute = New System.Windows.Forms.RadioButton()
        Me.Saldate = New System.Windows.Forms.RadioButton()
        Me.Aperte = New System.Windows.Forms.RadioButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ResetDalAl = New System.Windows.Forms.Button()
        Me.LabelAl = New System.Windows.Forms.Label()
        Me.LabelDal = New System.Windows.Forms.Label()
        Me.Mese = New System.Windows.Forms.ComboBox()
        Me.Dal = New System.Windows.Forms.TextBox()
        Me.Anno = New System.Windows.Forms.ComboBox()
        Me.MeseCorrente = New System.Windows.Forms.Button()
        Me.Al = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CodiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.CercaAnagrafica = New System.Windows.Forms.Button()
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.LabelRagioneSociale = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.PagamentoAltro = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TuttiTipiPagamento = New System.Windows.Forms.RadioButton()
        Me.PagamentoRiba = New System.Windows.Forms.RadioButton()
        Me.CodicePagamento = New System.Windows.Forms.ComboBox()
        Me.PagamentoBonifico = New System.Windows.Forms.RadioButton()
        Me.Pagamento = New System.Windows.Forms.ComboBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Banca = New System.Windows.Forms.ComboBox()
        Me.CodiceBanca = New System.Windows.Forms.ComboBox()
        Me.GroupBoxAgente = New System.Windows.Forms.GroupBox()
        Me.PercentualeProvvigioneAgente = New System.Windows.Forms.Label()
        Me.CodiceAgente = New System.Windows.Forms.ComboBox()
        Me.Agente = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.InserisciScadenza = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellazioneMultipla = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaldaScadenze = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApertaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaldataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsolutaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PagaScadenzeClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.GroupBoxCampiParametriciAnagrafiche = New System.Windows.Forms.GroupBox()
        Me.LabelCampo9Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo8Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo7Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo6Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo5Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo4Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo3Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo2Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo1Anagrafiche = New System.Windows.Forms.Label()
        Me.Campo9Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo8Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo7Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo6Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo5Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo4Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo3Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo2Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo1Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Cerca = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.LabelID = New System.Windows.Forms.Label()
        Me.IDRicerca = New System.Windows.Forms.TextBox()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBoxAgente.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBoxCampiParametriciAnagrafiche.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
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
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle2
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 8)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(969, 527)
        Me.Griglia.TabIndex = 157
        Me.Griglia.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox1.Controls.Add(Me.SelezionaTutte)
        Me.GroupBox1.Controls.Add(Me.ColoreCheck)
        Me.GroupBox1.Controls.Add(Me.DeselezionaTutte)
        Me.GroupBox1.Controls.Add(Me.Indice)
        Me.GroupBox1.Controls.Add(Me.Griglia)
        Me.GroupBox1.Location = New System.Drawing.Point(287, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(973, 538)
        Me.GroupBox1.TabIndex = 162
        Me.GroupBox1.TabStop = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(487, 157)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 179
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'SelezionaTutte
        '
        Me.SelezionaTutte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaTutte.BackColor = System.Drawing.SystemColors.Control
        Me.SelezionaTutte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaTutte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaTutte.Image = CType(resources.GetObject("SelezionaTutte.Image"), System.Drawing.Image)
        Me.SelezionaTutte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaTutte.Location = New System.Drawing.Point(897, 10)
        Me.SelezionaTutte.Name = "SelezionaTutte"
        Me.SelezionaTutte.Size = New System.Drawing.Size(21, 21)
        Me.SelezionaTutte.TabIndex = 171
        Me.SelezionaTutte.TabStop = False
        Me.SelezionaTutte.UseVisualStyleBackColor = True
        '
        'ColoreCheck
        '
        Me.ColoreCheck.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ColoreCheck.Location = New System.Drawing.Point(100, 21)
        Me.ColoreCheck.Name = "ColoreCheck"
        Me.ColoreCheck.Size = New System.Drawing.Size(99, 20)
        Me.ColoreCheck.TabIndex = 174
        Me.ColoreCheck.Visible = False
        '
        'DeselezionaTutte
        '
        Me.DeselezionaTutte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeselezionaTutte.BackColor = System.Drawing.SystemColors.Control
        Me.DeselezionaTutte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeselezionaTutte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeselezionaTutte.Image = CType(resources.GetObject("DeselezionaTutte.Image"), System.Drawing.Image)
        Me.DeselezionaTutte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeselezionaTutte.Location = New System.Drawing.Point(917, 10)
        Me.DeselezionaTutte.Name = "DeselezionaTutte"
        Me.DeselezionaTutte.Size = New System.Drawing.Size(21, 21)
        Me.DeselezionaTutte.TabIndex = 172
        Me.DeselezionaTutte.TabStop = False
        Me.DeselezionaTutte.UseVisualStyleBackColor = True
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Gainsboro
        Me.Indice.Location = New System.Drawing.Point(34, 21)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(60, 20)
        Me.Indice.TabIndex = 164
        Me.Indice.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.Label14)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.PagatoSaldo)
        Me.GroupBox8.Controls.Add(Me.PagatoAvere)
        Me.GroupBox8.Controls.Add(Me.PagatoDare)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Black
        Me.GroupBox8.Location = New System.Drawing.Point(750, 588)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(166, 94)
        Me.GroupBox8.TabIndex = 178
        Me.GroupBox8.TabStop = False
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Location = New System.Drawing.Point(2, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(162, 15)
        Me.Label20.TabIndex = 266
        Me.Label20.Text = "Totale Pagato"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label14.Location = New System.Drawing.Point(13, 73)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 15)
        Me.Label14.TabIndex = 173
        Me.Label14.Text = "Saldo:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label15.Location = New System.Drawing.Point(15, 51)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 15)
        Me.Label15.TabIndex = 172
        Me.Label15.Text = "Avere:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label16.Location = New System.Drawing.Point(18, 29)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 15)
        Me.Label16.TabIndex = 171
        Me.Label16.Text = "Dare:"
        '
        'PagatoSaldo
        '
        Me.PagatoSaldo.BackColor = System.Drawing.Color.Gainsboro
        Me.PagatoSaldo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagatoSaldo.Location = New System.Drawing.Point(57, 70)
        Me.PagatoSaldo.Name = "PagatoSaldo"
        Me.PagatoSaldo.ReadOnly = True
        Me.PagatoSaldo.Size = New System.Drawing.Size(107, 21)
        Me.PagatoSaldo.TabIndex = 2
        Me.PagatoSaldo.TabStop = False
        Me.PagatoSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PagatoAvere
        '
        Me.PagatoAvere.BackColor = System.Drawing.Color.Gainsboro
        Me.PagatoAvere.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagatoAvere.Location = New System.Drawing.Point(57, 48)
        Me.PagatoAvere.Name = "PagatoAvere"
        Me.PagatoAvere.ReadOnly = True
        Me.PagatoAvere.Size = New System.Drawing.Size(107, 21)
        Me.PagatoAvere.TabIndex = 1
        Me.PagatoAvere.TabStop = False
        Me.PagatoAvere.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PagatoDare
        '
        Me.PagatoDare.BackColor = System.Drawing.Color.Gainsboro
        Me.PagatoDare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagatoDare.Location = New System.Drawing.Point(57, 26)
        Me.PagatoDare.Name = "PagatoDare"
        Me.PagatoDare.ReadOnly = True
        Me.PagatoDare.Size = New System.Drawing.Size(107, 21)
        Me.PagatoDare.TabIndex = 0
        Me.PagatoDare.TabStop = False
        Me.PagatoDare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.ResiduoSaldo)
        Me.GroupBox7.Controls.Add(Me.ResiduoAvere)
        Me.GroupBox7.Controls.Add(Me.ResiduoDare)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.Black
        Me.GroupBox7.Location = New System.Drawing.Point(922, 588)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(166, 94)
        Me.GroupBox7.TabIndex = 177
        Me.GroupBox7.TabStop = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Location = New System.Drawing.Point(2, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(162, 15)
        Me.Label21.TabIndex = 267
        Me.Label21.Text = "Totale Residuo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label10.Location = New System.Drawing.Point(13, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 15)
        Me.Label10.TabIndex = 173
        Me.Label10.Text = "Saldo:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label12.Location = New System.Drawing.Point(15, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 15)
        Me.Label12.TabIndex = 172
        Me.Label12.Text = "Avere:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label13.Location = New System.Drawing.Point(18, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 15)
        Me.Label13.TabIndex = 171
        Me.Label13.Text = "Dare:"
        '
        'ResiduoSaldo
        '
        Me.ResiduoSaldo.BackColor = System.Drawing.Color.Gainsboro
        Me.ResiduoSaldo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResiduoSaldo.Location = New System.Drawing.Point(57, 70)
        Me.ResiduoSaldo.Name = "ResiduoSaldo"
        Me.ResiduoSaldo.ReadOnly = True
        Me.ResiduoSaldo.Size = New System.Drawing.Size(107, 21)
        Me.ResiduoSaldo.TabIndex = 2
        Me.ResiduoSaldo.TabStop = False
        Me.ResiduoSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ResiduoAvere
        '
        Me.ResiduoAvere.BackColor = System.Drawing.Color.Gainsboro
        Me.ResiduoAvere.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResiduoAvere.Location = New System.Drawing.Point(57, 48)
        Me.ResiduoAvere.Name = "ResiduoAvere"
        Me.ResiduoAvere.ReadOnly = True
        Me.ResiduoAvere.Size = New System.Drawing.Size(107, 21)
        Me.ResiduoAvere.TabIndex = 1
        Me.ResiduoAvere.TabStop = False
        Me.ResiduoAvere.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ResiduoDare
        '
        Me.ResiduoDare.BackColor = System.Drawing.Color.Gainsboro
        Me.ResiduoDare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResiduoDare.Location = New System.Drawing.Point(57, 26)
        Me.ResiduoDare.Name = "ResiduoDare"
        Me.ResiduoDare.ReadOnly = True
        Me.ResiduoDare.Size = New System.Drawing.Size(107, 21)
        Me.ResiduoDare.TabIndex = 0
        Me.ResiduoDare.TabStop = False
        Me.ResiduoDare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Saldo)
        Me.GroupBox4.Controls.Add(Me.TotaleAvere)
        Me.GroupBox4.Controls.Add(Me.TotaleDare)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(1094, 588)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(166, 94)
        Me.GroupBox4.TabIndex = 163
        Me.GroupBox4.TabStop = False
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Gray
        Me.Label22.Location = New System.Drawing.Point(2, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(162, 15)
        Me.Label22.TabIndex = 267
        Me.Label22.Text = "Totale Scadenze"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label9.Location = New System.Drawing.Point(13, 73)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 15)
        Me.Label9.TabIndex = 173
        Me.Label9.Text = "Saldo:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label8.Location = New System.Drawing.Point(15, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 15)
        Me.Label8.TabIndex = 172
        Me.Label8.Text = "Avere:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label3.Location = New System.Drawing.Point(18, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 15)
        Me.Label3.TabIndex = 171
        Me.Label3.Text = "Dare:"
        '
        'Saldo
        '
        Me.Saldo.BackColor = System.Drawing.Color.White
        Me.Saldo.Location = New System.Drawing.Point(57, 70)
        Me.Saldo.Name = "Saldo"
        Me.Saldo.ReadOnly = True
        Me.Saldo.Size = New System.Drawing.Size(107, 21)
        Me.Saldo.TabIndex = 2
        Me.Saldo.TabStop = False
        Me.Saldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleAvere
        '
        Me.TotaleAvere.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotaleAvere.Location = New System.Drawing.Point(57, 48)
        Me.TotaleAvere.Name = "TotaleAvere"
        Me.TotaleAvere.ReadOnly = True
        Me.TotaleAvere.Size = New System.Drawing.Size(107, 21)
        Me.TotaleAvere.TabIndex = 1
        Me.TotaleAvere.TabStop = False
        Me.TotaleAvere.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleDare
        '
        Me.TotaleDare.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TotaleDare.Location = New System.Drawing.Point(57, 26)
        Me.TotaleDare.Name = "TotaleDare"
        Me.TotaleDare.ReadOnly = True
        Me.TotaleDare.Size = New System.Drawing.Size(107, 21)
        Me.TotaleDare.TabIndex = 0
        Me.TotaleDare.TabStop = False
        Me.TotaleDare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Anagrafica
        '
        Me.Anagrafica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.Anagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anagrafica.FormattingEnabled = True
        Me.Anagrafica.IntegralHeight = False
        Me.Anagrafica.Location = New System.Drawing.Point(2, 9)
        Me.Anagrafica.Name = "Anagrafica"
        Me.Anagrafica.Size = New System.Drawing.Size(249, 23)
        Me.Anagrafica.TabIndex = 1
        Me.Anagrafica.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Panel2)
        Me.GroupBox3.Controls.Add(Me.Panel4)
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox3.Location = New System.Drawing.Point(287, 588)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(460, 94)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.TutteClientiFornitori)
        Me.Panel2.Controls.Add(Me.SoloClienti)
        Me.Panel2.Controls.Add(Me.SoloFornitori)
        Me.Panel2.Location = New System.Drawing.Point(216, 9)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(123, 82)
        Me.Panel2.TabIndex = 176
        '
        'TutteClientiFornitori
        '
        Me.TutteClientiFornitori.AutoSize = True
        Me.TutteClientiFornitori.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TutteClientiFornitori.Checked = True
        Me.TutteClientiFornitori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TutteClientiFornitori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TutteClientiFornitori.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TutteClientiFornitori.Location = New System.Drawing.Point(4, 0)
        Me.TutteClientiFornitori.Name = "TutteClientiFornitori"
        Me.TutteClientiFornitori.Size = New System.Drawing.Size(53, 19)
        Me.TutteClientiFornitori.TabIndex = 174
        Me.TutteClientiFornitori.TabStop = True
        Me.TutteClientiFornitori.Text = "Tutte"
        Me.TutteClientiFornitori.UseVisualStyleBackColor = False
        '
        'SoloClienti
        '
        Me.SoloClienti.AutoSize = True
        Me.SoloClienti.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SoloClienti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloClienti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloClienti.ForeColor = System.Drawing.SystemColors.MenuText
        Me.SoloClienti.Location = New System.Drawing.Point(4, 16)
        Me.SoloClienti.Name = "SoloClienti"
        Me.SoloClienti.Size = New System.Drawing.Size(101, 19)
        Me.SoloClienti.TabIndex = 173
        Me.SoloClienti.Text = "Solo di Clienti"
        Me.SoloClienti.UseVisualStyleBackColor = False
        '
        'SoloFornitori
        '
        Me.SoloFornitori.AutoSize = True
        Me.SoloFornitori.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SoloFornitori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloFornitori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloFornitori.ForeColor = System.Drawing.Color.Black
        Me.SoloFornitori.Location = New System.Drawing.Point(4, 32)
        Me.SoloFornitori.Name = "SoloFornitori"
        Me.SoloFornitori.Size = New System.Drawing.Size(113, 19)
        Me.SoloFornitori.TabIndex = 172
        Me.SoloFornitori.Text = "Solo di Fornitori"
        Me.SoloFornitori.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.TutteDareAvere)
        Me.Panel4.Controls.Add(Me.SoloAvere)
        Me.Panel4.Controls.Add(Me.SoloDare)
        Me.Panel4.Location = New System.Drawing.Point(117, 9)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(98, 82)
        Me.Panel4.TabIndex = 175
        '
        'TutteDareAvere
        '
        Me.TutteDareAvere.AutoSize = True
        Me.TutteDareAvere.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TutteDareAvere.Checked = True
        Me.TutteDareAvere.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TutteDareAvere.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TutteDareAvere.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TutteDareAvere.Location = New System.Drawing.Point(5, 1)
        Me.TutteDareAvere.Name = "TutteDareAvere"
        Me.TutteDareAvere.Size = New System.Drawing.Size(53, 19)
        Me.TutteDareAvere.TabIndex = 170
        Me.TutteDareAvere.TabStop = True
        Me.TutteDareAvere.Text = "Tutte"
        Me.TutteDareAvere.UseVisualStyleBackColor = False
        '
        'SoloAvere
        '
        Me.SoloAvere.AutoSize = True
        Me.SoloAvere.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SoloAvere.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloAvere.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloAvere.ForeColor = System.Drawing.SystemColors.MenuText
        Me.SoloAvere.Location = New System.Drawing.Point(5, 17)
        Me.SoloAvere.Name = "SoloAvere"
        Me.SoloAvere.Size = New System.Drawing.Size(86, 19)
        Me.SoloAvere.TabIndex = 149
        Me.SoloAvere.Text = "Solo Avere"
        Me.SoloAvere.UseVisualStyleBackColor = False
        '
        'SoloDare
        '
        Me.SoloDare.AutoSize = True
        Me.SoloDare.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SoloDare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloDare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloDare.ForeColor = System.Drawing.Color.Black
        Me.SoloDare.Location = New System.Drawing.Point(5, 33)
        Me.SoloDare.Name = "SoloDare"
        Me.SoloDare.Size = New System.Drawing.Size(80, 19)
        Me.SoloDare.TabIndex = 0
        Me.SoloDare.Text = "Solo Dare"
        Me.SoloDare.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.TutteVisibiliNascoste)
        Me.Panel3.Controls.Add(Me.Nascoste)
        Me.Panel3.Controls.Add(Me.Visibili)
        Me.Panel3.Location = New System.Drawing.Point(340, 9)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(118, 82)
        Me.Panel3.TabIndex = 174
        '
        'TutteVisibiliNascoste
        '
        Me.TutteVisibiliNascoste.AutoSize = True
        Me.TutteVisibiliNascoste.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TutteVisibiliNascoste.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TutteVisibiliNascoste.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TutteVisibiliNascoste.ForeColor = System.Drawing.SystemColors.MenuText
        Me.TutteVisibiliNascoste.Location = New System.Drawing.Point(5, 32)
        Me.TutteVisibiliNascoste.Name = "TutteVisibiliNascoste"
        Me.TutteVisibiliNascoste.Size = New System.Drawing.Size(53, 19)
        Me.TutteVisibiliNascoste.TabIndex = 170
        Me.TutteVisibiliNascoste.Text = "Tutte"
        Me.TutteVisibiliNascoste.UseVisualStyleBackColor = False
        '
        'Nascoste
        '
        Me.Nascoste.AutoSize = True
        Me.Nascoste.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Nascoste.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Nascoste.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nascoste.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Nascoste.Location = New System.Drawing.Point(5, 16)
        Me.Nascoste.Name = "Nascoste"
        Me.Nascoste.Size = New System.Drawing.Size(107, 19)
        Me.Nascoste.TabIndex = 149
        Me.Nascoste.Text = "Solo Nascoste"
        Me.Nascoste.UseVisualStyleBackColor = False
        '
        'Visibili
        '
        Me.Visibili.AutoSize = True
        Me.Visibili.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Visibili.Checked = True
        Me.Visibili.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Visibili.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Visibili.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Visibili.Location = New System.Drawing.Point(5, 0)
        Me.Visibili.Name = "Visibili"
        Me.Visibili.Size = New System.Drawing.Size(90, 19)
        Me.Visibili.TabIndex = 0
        Me.Visibili.TabStop = True
        Me.Visibili.Text = "Solo Visibili"
        Me.Visibili.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Tutte)
        Me.Panel1.Controls.Add(Me.Insolute)
        Me.Panel1.Controls.Add(Me.Saldate)
        Me.Panel1.Controls.Add(Me.Aperte)
        Me.Panel1.Location = New System.Drawing.Point(2, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(114, 82)
        Me.Panel1.TabIndex = 151
        '
        'Tutte
        '
        Me.Tutte.AutoSize = True
        Me.Tutte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tutte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tutte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tutte.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Tutte.Location = New System.Drawing.Point(5, 48)
        Me.Tutte.Name = "Tutte"
        Me.Tutte.Size = New System.Drawing.Size(53, 19)
        Me.Tutte.TabIndex = 170
        Me.Tutte.Text = "Tutte"
        Me.Tutte.UseVisualStyleBackColor = False
        '
        'Insolute
        '
        Me.Insolute.AutoSize = True
        Me.Insolute.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Insolute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Insolute.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Insolute.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Insolute.Location = New System.Drawing.Point(5, 32)
        Me.Insolute.Name = "Insolute"
        Me.Insolute.Size = New System.Drawing.Size(98, 19)
        Me.Insolute.TabIndex = 147
        Me.Insolute.Text = "Solo Insolute"
        Me.Insolute.UseVisualStyleBackColor = False
        '
        'Saldate
        '
        Me.Saldate.AutoSize = True
        Me.Saldate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Saldate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Saldate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Saldate.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Saldate.Location = New System.Drawing.Point(5, 16)
        Me.Saldate.Name = "Saldate"
        Me.Saldate.Size = New System.Drawing.Size(96, 19)
        Me.Saldate.TabIndex = 149
        Me.Saldate.Text = "Solo Saldate"
        Me.Saldate.UseVisualStyleBackColor = False
        '
        'Aperte
        '
        Me.Aperte.AutoSize = True
        Me.Aperte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Aperte.Checked = True
        Me.Aperte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Aperte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aperte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Aperte.Location = New System.Drawing.Point(5, 0)
        Me.Aperte.Name = "Aperte"
        Me.Aperte.Size = New System.Drawing.Size(91, 19)
        Me.Aperte.TabIndex = 0
        Me.Aperte.TabStop = True
        Me.Aperte.Text = "Solo Aperte"
        Me.Aperte.UseVisualStyleBackColor = False
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ResetDalAl)
        Me.GroupBox2.Controls.Add(Me.LabelAl)
        Me.GroupBox2.Controls.Add(Me.LabelDal)
        Me.GroupBox2.Controls.Add(Me.Mese)
        Me.GroupBox2.Controls.Add(Me.Dal)
        Me.GroupBox2.Controls.Add(Me.Anno)
        Me.GroupBox2.Controls.Add(Me.MeseCorrente)
        Me.GroupBox2.Controls.Add(Me.Al)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(277, 59)
        Me.GroupBox2.TabIndex = 265
        Me.GroupBox2.TabStop = False
        '
        'ResetDalAl
        '
        Me.ResetDalAl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDalAl.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetDalAl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ResetDalAl.Image = CType(resources.GetObject("ResetDalAl.Image"), System.Drawing.Image)
        Me.ResetDalAl.Location = New System.Drawing.Point(251, 32)
        Me.ResetDalAl.Name = "ResetDalAl"
        Me.ResetDalAl.Size = New System.Drawing.Size(25, 25)
        Me.ResetDalAl.TabIndex = 550
        Me.ResetDalAl.TabStop = False
        Me.ResetDalAl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ResetDalAl.UseVisualStyleBackColor = True
        '
        'LabelAl
        '
        Me.LabelAl.BackColor = System.Drawing.Color.White
        Me.LabelAl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAl.ForeColor = System.Drawing.Color.Silver
        Me.LabelAl.Location = New System.Drawing.Point(82, 11)
        Me.LabelAl.Name = "LabelAl"
        Me.LabelAl.Size = New System.Drawing.Size(76, 18)
        Me.LabelAl.TabIndex = 549
        Me.LabelAl.Text = "Al ..."
        Me.LabelAl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDal
        '
        Me.LabelDal.BackColor = System.Drawing.Color.White
        Me.LabelDal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDal.ForeColor = System.Drawing.Color.Silver
        Me.LabelDal.Location = New System.Drawing.Point(3, 11)
        Me.LabelDal.Name = "LabelDal"
        Me.LabelDal.Size = New System.Drawing.Size(76, 18)
        Me.LabelDal.TabIndex = 548
        Me.LabelDal.Text = "Dal ..."
        Me.LabelDal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Mese
        '
        Me.Mese.BackColor = System.Drawing.Color.White
        Me.Mese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mese.FormattingEnabled = True
        Me.Mese.IntegralHeight = False
        Me.Mese.Items.AddRange(New Object() {"", "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.Mese.Location = New System.Drawing.Point(2, 33)
        Me.Mese.Name = "Mese"
        Me.Mese.Size = New System.Drawing.Size(157, 23)
        Me.Mese.TabIndex = 173
        Me.Mese.TabStop = False
        '
        'Dal
        '
        Me.Dal.BackColor = System.Drawing.Color.White
        Me.Dal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dal.Location = New System.Drawing.Point(2, 9)
        Me.Dal.Multiline = True
        Me.Dal.Name = "Dal"
        Me.Dal.Size = New System.Drawing.Size(78, 23)
        Me.Dal.TabIndex = 547
        Me.Dal.TabStop = False
        Me.Dal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Anno
        '
        Me.Anno.BackColor = System.Drawing.Color.White
        Me.Anno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Anno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anno.FormattingEnabled = True
        Me.Anno.IntegralHeight = False
        Me.Anno.Location = New System.Drawing.Point(160, 33)
        Me.Anno.Name = "Anno"
        Me.Anno.Size = New System.Drawing.Size(91, 23)
        Me.Anno.TabIndex = 2
        Me.Anno.TabStop = False
        '
        'MeseCorrente
        '
        Me.MeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MeseCorrente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MeseCorrente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MeseCorrente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MeseCorrente.Location = New System.Drawing.Point(159, 8)
        Me.MeseCorrente.Name = "MeseCorrente"
        Me.MeseCorrente.Size = New System.Drawing.Size(117, 25)
        Me.MeseCorrente.TabIndex = 173
        Me.MeseCorrente.TabStop = False
        Me.MeseCorrente.Text = "Mese corrente"
        Me.MeseCorrente.UseVisualStyleBackColor = True
        '
        'Al
        '
        Me.Al.BackColor = System.Drawing.Color.White
        Me.Al.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Al.Location = New System.Drawing.Point(81, 9)
        Me.Al.Multiline = True
        Me.Al.Name = "Al"
        Me.Al.Size = New System.Drawing.Size(78, 23)
        Me.Al.TabIndex = 1
        Me.Al.TabStop = False
        Me.Al.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBox11.Controls.Add(Me.CercaAnagrafica)
        Me.GroupBox11.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox11.Controls.Add(Me.LabelRagioneSociale)
        Me.GroupBox11.Controls.Add(Me.Anagrafica)
        Me.GroupBox11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(5, 137)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(277, 35)
        Me.GroupBox11.TabIndex = 266
        Me.GroupBox11.TabStop = False
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.CodiceAnagrafica.FormattingEnabled = True
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(50, 9)
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.CodiceAnagrafica.TabIndex = 555
        Me.CodiceAnagrafica.TabStop = False
        Me.CodiceAnagrafica.Visible = False
        '
        'CercaAnagrafica
        '
        Me.CercaAnagrafica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CercaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaAnagrafica.ForeColor = System.Drawing.Color.Black
        Me.CercaAnagrafica.Image = CType(resources.GetObject("CercaAnagrafica.Image"), System.Drawing.Image)
        Me.CercaAnagrafica.Location = New System.Drawing.Point(251, 8)
        Me.CercaAnagrafica.Name = "CercaAnagrafica"
        Me.CercaAnagrafica.Size = New System.Drawing.Size(25, 25)
        Me.CercaAnagrafica.TabIndex = 554
        Me.CercaAnagrafica.TabStop = False
        Me.CercaAnagrafica.UseVisualStyleBackColor = True
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(151, 8)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.IndiceAnagrafica.TabIndex = 553
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'LabelRagioneSociale
        '
        Me.LabelRagioneSociale.BackColor = System.Drawing.Color.White
        Me.LabelRagioneSociale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRagioneSociale.ForeColor = System.Drawing.Color.Silver
        Me.LabelRagioneSociale.Location = New System.Drawing.Point(4, 10)
        Me.LabelRagioneSociale.Name = "LabelRagioneSociale"
        Me.LabelRagioneSociale.Size = New System.Drawing.Size(244, 21)
        Me.LabelRagioneSociale.TabIndex = 552
        Me.LabelRagioneSociale.Text = "Ragione Sociale ..."
        Me.LabelRagioneSociale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.PagamentoAltro)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.TuttiTipiPagamento)
        Me.GroupBox5.Controls.Add(Me.PagamentoRiba)
        Me.GroupBox5.Controls.Add(Me.CodicePagamento)
        Me.GroupBox5.Controls.Add(Me.PagamentoBonifico)
        Me.GroupBox5.Controls.Add(Me.Pagamento)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox5.Location = New System.Drawing.Point(5, 392)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(277, 74)
        Me.GroupBox5.TabIndex = 270
        Me.GroupBox5.TabStop = False
        '
        'PagamentoAltro
        '
        Me.PagamentoAltro.AutoSize = True
        Me.PagamentoAltro.BackColor = System.Drawing.Color.Transparent
        Me.PagamentoAltro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PagamentoAltro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagamentoAltro.ForeColor = System.Drawing.Color.Black
        Me.PagamentoAltro.Location = New System.Drawing.Point(223, 51)
        Me.PagamentoAltro.Name = "PagamentoAltro"
        Me.PagamentoAltro.Size = New System.Drawing.Size(52, 19)
        Me.PagamentoAltro.TabIndex = 171
        Me.PagamentoAltro.Text = "Altro"
        Me.PagamentoAltro.UseVisualStyleBackColor = False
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
        Me.Label5.TabIndex = 267
        Me.Label5.Text = "Pagamento"
        '
        'TuttiTipiPagamento
        '
        Me.TuttiTipiPagamento.AutoSize = True
        Me.TuttiTipiPagamento.BackColor = System.Drawing.Color.Transparent
        Me.TuttiTipiPagamento.Checked = True
        Me.TuttiTipiPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TuttiTipiPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TuttiTipiPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TuttiTipiPagamento.Location = New System.Drawing.Point(5, 51)
        Me.TuttiTipiPagamento.Name = "TuttiTipiPagamento"
        Me.TuttiTipiPagamento.Size = New System.Drawing.Size(49, 19)
        Me.TuttiTipiPagamento.TabIndex = 170
        Me.TuttiTipiPagamento.TabStop = True
        Me.TuttiTipiPagamento.Text = "Tutti"
        Me.TuttiTipiPagamento.UseVisualStyleBackColor = False
        '
        'PagamentoRiba
        '
        Me.PagamentoRiba.AutoSize = True
        Me.PagamentoRiba.BackColor = System.Drawing.Color.Transparent
        Me.PagamentoRiba.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PagamentoRiba.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagamentoRiba.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PagamentoRiba.Location = New System.Drawing.Point(72, 51)
        Me.PagamentoRiba.Name = "PagamentoRiba"
        Me.PagamentoRiba.Size = New System.Drawing.Size(57, 19)
        Me.PagamentoRiba.TabIndex = 149
        Me.PagamentoRiba.Text = "Ri.Ba."
        Me.PagamentoRiba.UseVisualStyleBackColor = False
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
        'PagamentoBonifico
        '
        Me.PagamentoBonifico.AutoSize = True
        Me.PagamentoBonifico.BackColor = System.Drawing.Color.Transparent
        Me.PagamentoBonifico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PagamentoBonifico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagamentoBonifico.ForeColor = System.Drawing.Color.Black
        Me.PagamentoBonifico.Location = New System.Drawing.Point(142, 51)
        Me.PagamentoBonifico.Name = "PagamentoBonifico"
        Me.PagamentoBonifico.Size = New System.Drawing.Size(71, 19)
        Me.PagamentoBonifico.TabIndex = 0
        Me.PagamentoBonifico.Text = "Bonifico"
        Me.PagamentoBonifico.UseVisualStyleBackColor = False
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
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label17)
        Me.GroupBox12.Controls.Add(Me.Banca)
        Me.GroupBox12.Controls.Add(Me.CodiceBanca)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox12.Location = New System.Drawing.Point(5, 462)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(277, 52)
        Me.GroupBox12.TabIndex = 269
        Me.GroupBox12.TabStop = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Location = New System.Drawing.Point(2, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(273, 16)
        Me.Label17.TabIndex = 265
        Me.Label17.Text = "Banca"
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
        Me.Banca.Location = New System.Drawing.Point(61, 26)
        Me.Banca.MaxLength = 255
        Me.Banca.Name = "Banca"
        Me.Banca.Size = New System.Drawing.Size(214, 23)
        Me.Banca.TabIndex = 263
        Me.Banca.TabStop = False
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
        Me.CodiceBanca.Location = New System.Drawing.Point(2, 26)
        Me.CodiceBanca.MaxLength = 255
        Me.CodiceBanca.Name = "CodiceBanca"
        Me.CodiceBanca.Size = New System.Drawing.Size(58, 23)
        Me.CodiceBanca.TabIndex = 262
        Me.CodiceBanca.TabStop = False
        '
        'GroupBoxAgente
        '
        Me.GroupBoxAgente.Controls.Add(Me.PercentualeProvvigioneAgente)
        Me.GroupBoxAgente.Controls.Add(Me.CodiceAgente)
        Me.GroupBoxAgente.Controls.Add(Me.Agente)
        Me.GroupBoxAgente.Controls.Add(Me.Label4)
        Me.GroupBoxAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxAgente.Location = New System.Drawing.Point(5, 510)
        Me.GroupBoxAgente.Name = "GroupBoxAgente"
        Me.GroupBoxAgente.Size = New System.Drawing.Size(277, 52)
        Me.GroupBoxAgente.TabIndex = 271
        Me.GroupBoxAgente.TabStop = False
        '
        'PercentualeProvvigioneAgente
        '
        Me.PercentualeProvvigioneAgente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercentualeProvvigioneAgente.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PercentualeProvvigioneAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeProvvigioneAgente.ForeColor = System.Drawing.Color.DimGray
        Me.PercentualeProvvigioneAgente.Location = New System.Drawing.Point(170, 10)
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
        Me.Label4.Text = "Agente"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Esporta, Me.Stampa, Me.InserisciScadenza, Me.CancellazioneMultipla, Me.SaldaScadenze, Me.PagaScadenzeClienteToolStripMenuItem})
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
        'InserisciScadenza
        '
        Me.InserisciScadenza.AutoSize = False
        Me.InserisciScadenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciScadenza.ForeColor = System.Drawing.Color.Black
        Me.InserisciScadenza.Image = CType(resources.GetObject("InserisciScadenza.Image"), System.Drawing.Image)
        Me.InserisciScadenza.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.InserisciScadenza.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InserisciScadenza.Name = "InserisciScadenza"
        Me.InserisciScadenza.Size = New System.Drawing.Size(80, 50)
        Me.InserisciScadenza.Text = "Nuova"
        Me.InserisciScadenza.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.InserisciScadenza.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CancellazioneMultipla
        '
        Me.CancellazioneMultipla.AutoSize = False
        Me.CancellazioneMultipla.Enabled = False
        Me.CancellazioneMultipla.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellazioneMultipla.ForeColor = System.Drawing.Color.White
        Me.CancellazioneMultipla.Image = CType(resources.GetObject("CancellazioneMultipla.Image"), System.Drawing.Image)
        Me.CancellazioneMultipla.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancellazioneMultipla.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CancellazioneMultipla.Name = "CancellazioneMultipla"
        Me.CancellazioneMultipla.Size = New System.Drawing.Size(80, 50)
        Me.CancellazioneMultipla.Text = "Cancella"
        Me.CancellazioneMultipla.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancellazioneMultipla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SaldaScadenze
        '
        Me.SaldaScadenze.AutoSize = False
        Me.SaldaScadenze.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApertaToolStripMenuItem, Me.SaldataToolStripMenuItem, Me.InsolutaToolStripMenuItem})
        Me.SaldaScadenze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaldaScadenze.ForeColor = System.Drawing.Color.Black
        Me.SaldaScadenze.Image = CType(resources.GetObject("SaldaScadenze.Image"), System.Drawing.Image)
        Me.SaldaScadenze.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SaldaScadenze.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaldaScadenze.Name = "SaldaScadenze"
        Me.SaldaScadenze.Size = New System.Drawing.Size(100, 50)
        Me.SaldaScadenze.Text = "Modifica Stato"
        Me.SaldaScadenze.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SaldaScadenze.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ApertaToolStripMenuItem
        '
        Me.ApertaToolStripMenuItem.Name = "ApertaToolStripMenuItem"
        Me.ApertaToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.ApertaToolStripMenuItem.Text = "Aperta"
        '
        'SaldataToolStripMenuItem
        '
        Me.SaldataToolStripMenuItem.Name = "SaldataToolStripMenuItem"
        Me.SaldataToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.SaldataToolStripMenuItem.Text = "Saldata"
        '
        'InsolutaToolStripMenuItem
        '
        Me.InsolutaToolStripMenuItem.Name = "InsolutaToolStripMenuItem"
        Me.InsolutaToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.InsolutaToolStripMenuItem.Text = "Insoluta"
        '
        'PagaScadenzeClienteToolStripMenuItem
        '
        Me.PagaScadenzeClienteToolStripMenuItem.AutoSize = False
        Me.PagaScadenzeClienteToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagaScadenzeClienteToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.PagaScadenzeClienteToolStripMenuItem.Image = CType(resources.GetObject("PagaScadenzeClienteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PagaScadenzeClienteToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.PagaScadenzeClienteToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PagaScadenzeClienteToolStripMenuItem.Name = "PagaScadenzeClienteToolStripMenuItem"
        Me.PagaScadenzeClienteToolStripMenuItem.Size = New System.Drawing.Size(150, 50)
        Me.PagaScadenzeClienteToolStripMenuItem.Text = "Saldo Scadenze Multiple"
        Me.PagaScadenzeClienteToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PagaScadenzeClienteToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(908, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(292, 43)
        Me.LabelMenuTitolo.TabIndex = 297
        Me.LabelMenuTitolo.Text = "» scadenzario ..."
        '
        'GroupBoxCampiParametriciAnagrafiche
        '
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo9Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo8Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo7Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo6Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo5Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo4Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo3Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo2Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo1Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo9Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo8Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo7Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo6Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo5Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo4Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo3Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo2Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo1Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCampiParametriciAnagrafiche.Location = New System.Drawing.Point(5, 169)
        Me.GroupBoxCampiParametriciAnagrafiche.Name = "GroupBoxCampiParametriciAnagrafiche"
        Me.GroupBoxCampiParametriciAnagrafiche.Size = New System.Drawing.Size(277, 227)
        Me.GroupBoxCampiParametriciAnagrafiche.TabIndex = 305
        Me.GroupBoxCampiParametriciAnagrafiche.TabStop = False
        '
        'LabelCampo9Anagrafiche
        '
        Me.LabelCampo9Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo9Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo9Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo9Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo9Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo9Anagrafiche.Location = New System.Drawing.Point(5, 203)
        Me.LabelCampo9Anagrafiche.Name = "LabelCampo9Anagrafiche"
        Me.LabelCampo9Anagrafiche.Size = New System.Drawing.Size(251, 18)
        Me.LabelCampo9Anagrafiche.TabIndex = 241
        Me.LabelCampo9Anagrafiche.Text = "Campo 9 ..."
        Me.LabelCampo9Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo8Anagrafiche
        '
        Me.LabelCampo8Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo8Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo8Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo8Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo8Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo8Anagrafiche.Location = New System.Drawing.Point(5, 179)
        Me.LabelCampo8Anagrafiche.Name = "LabelCampo8Anagrafiche"
        Me.LabelCampo8Anagrafiche.Size = New System.Drawing.Size(251, 18)
        Me.LabelCampo8Anagrafiche.TabIndex = 240
        Me.LabelCampo8Anagrafiche.Text = "Campo 8 ..."
        Me.LabelCampo8Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo7Anagrafiche
        '
        Me.LabelCampo7Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo7Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo7Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo7Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo7Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo7Anagrafiche.Location = New System.Drawing.Point(5, 155)
        Me.LabelCampo7Anagrafiche.Name = "LabelCampo7Anagrafiche"
        Me.LabelCampo7Anagrafiche.Size = New System.Drawing.Size(251, 18)
        Me.LabelCampo7Anagrafiche.TabIndex = 239
        Me.LabelCampo7Anagrafiche.Text = "Campo 7 ..."
        Me.LabelCampo7Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo6Anagrafiche
        '
        Me.LabelCampo6Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo6Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo6Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo6Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo6Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo6Anagrafiche.Location = New System.Drawing.Point(5, 131)
        Me.LabelCampo6Anagrafiche.Name = "LabelCampo6Anagrafiche"
        Me.LabelCampo6Anagrafiche.Size = New System.Drawing.Size(251, 18)
        Me.LabelCampo6Anagrafiche.TabIndex = 238
        Me.LabelCampo6Anagrafiche.Text = "Campo 6 ..."
        Me.LabelCampo6Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo5Anagrafiche
        '
        Me.LabelCampo5Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo5Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo5Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo5Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo5Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo5Anagrafiche.Location = New System.Drawing.Point(5, 107)
        Me.LabelCampo5Anagrafiche.Name = "LabelCampo5Anagrafiche"
        Me.LabelCampo5Anagrafiche.Size = New System.Drawing.Size(251, 18)
        Me.LabelCampo5Anagrafiche.TabIndex = 237
        Me.LabelCampo5Anagrafiche.Text = "Campo 5 ..."
        Me.LabelCampo5Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo4Anagrafiche
        '
        Me.LabelCampo4Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo4Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo4Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo4Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo4Anagrafiche.Location = New System.Drawing.Point(5, 83)
        Me.LabelCampo4Anagrafiche.Name = "LabelCampo4Anagrafiche"
        Me.LabelCampo4Anagrafiche.Size = New System.Drawing.Size(251, 18)
        Me.LabelCampo4Anagrafiche.TabIndex = 236
        Me.LabelCampo4Anagrafiche.Text = "Campo 4 ..."
        Me.LabelCampo4Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo3Anagrafiche
        '
        Me.LabelCampo3Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo3Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo3Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo3Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo3Anagrafiche.Location = New System.Drawing.Point(5, 60)
        Me.LabelCampo3Anagrafiche.Name = "LabelCampo3Anagrafiche"
        Me.LabelCampo3Anagrafiche.Size = New System.Drawing.Size(251, 18)
        Me.LabelCampo3Anagrafiche.TabIndex = 235
        Me.LabelCampo3Anagrafiche.Text = "Campo 3 ..."
        Me.LabelCampo3Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo2Anagrafiche
        '
        Me.LabelCampo2Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo2Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo2Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo2Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo2Anagrafiche.Location = New System.Drawing.Point(5, 36)
        Me.LabelCampo2Anagrafiche.Name = "LabelCampo2Anagrafiche"
        Me.LabelCampo2Anagrafiche.Size = New System.Drawing.Size(251, 18)
        Me.LabelCampo2Anagrafiche.TabIndex = 234
        Me.LabelCampo2Anagrafiche.Text = "Campo 2 ..."
        Me.LabelCampo2Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo1Anagrafiche
        '
        Me.LabelCampo1Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo1Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo1Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo1Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo1Anagrafiche.Location = New System.Drawing.Point(5, 12)
        Me.LabelCampo1Anagrafiche.Name = "LabelCampo1Anagrafiche"
        Me.LabelCampo1Anagrafiche.Size = New System.Drawing.Size(251, 18)
        Me.LabelCampo1Anagrafiche.TabIndex = 233
        Me.LabelCampo1Anagrafiche.Text = "Campo 1 ..."
        Me.LabelCampo1Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo9Anagrafiche
        '
        Me.Campo9Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo9Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo9Anagrafiche.FormattingEnabled = True
        Me.Campo9Anagrafiche.Location = New System.Drawing.Point(2, 201)
        Me.Campo9Anagrafiche.Name = "Campo9Anagrafiche"
        Me.Campo9Anagrafiche.Size = New System.Drawing.Size(273, 23)
        Me.Campo9Anagrafiche.TabIndex = 232
        '
        'Campo8Anagrafiche
        '
        Me.Campo8Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo8Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo8Anagrafiche.FormattingEnabled = True
        Me.Campo8Anagrafiche.Location = New System.Drawing.Point(2, 177)
        Me.Campo8Anagrafiche.Name = "Campo8Anagrafiche"
        Me.Campo8Anagrafiche.Size = New System.Drawing.Size(273, 23)
        Me.Campo8Anagrafiche.TabIndex = 231
        '
        'Campo7Anagrafiche
        '
        Me.Campo7Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo7Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo7Anagrafiche.FormattingEnabled = True
        Me.Campo7Anagrafiche.Location = New System.Drawing.Point(2, 153)
        Me.Campo7Anagrafiche.Name = "Campo7Anagrafiche"
        Me.Campo7Anagrafiche.Size = New System.Drawing.Size(273, 23)
        Me.Campo7Anagrafiche.TabIndex = 230
        '
        'Campo6Anagrafiche
        '
        Me.Campo6Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo6Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo6Anagrafiche.FormattingEnabled = True
        Me.Campo6Anagrafiche.Location = New System.Drawing.Point(2, 129)
        Me.Campo6Anagrafiche.Name = "Campo6Anagrafiche"
        Me.Campo6Anagrafiche.Size = New System.Drawing.Size(273, 23)
        Me.Campo6Anagrafiche.TabIndex = 229
        '
        'Campo5Anagrafiche
        '
        Me.Campo5Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo5Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo5Anagrafiche.FormattingEnabled = True
        Me.Campo5Anagrafiche.Location = New System.Drawing.Point(2, 105)
        Me.Campo5Anagrafiche.Name = "Campo5Anagrafiche"
        Me.Campo5Anagrafiche.Size = New System.Drawing.Size(273, 23)
        Me.Campo5Anagrafiche.TabIndex = 228
        '
        'Campo4Anagrafiche
        '
        Me.Campo4Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo4Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo4Anagrafiche.FormattingEnabled = True
        Me.Campo4Anagrafiche.Location = New System.Drawing.Point(2, 81)
        Me.Campo4Anagrafiche.Name = "Campo4Anagrafiche"
        Me.Campo4Anagrafiche.Size = New System.Drawing.Size(273, 23)
        Me.Campo4Anagrafiche.TabIndex = 227
        '
        'Campo3Anagrafiche
        '
        Me.Campo3Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo3Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo3Anagrafiche.FormattingEnabled = True
        Me.Campo3Anagrafiche.Location = New System.Drawing.Point(2, 57)
        Me.Campo3Anagrafiche.Name = "Campo3Anagrafiche"
        Me.Campo3Anagrafiche.Size = New System.Drawing.Size(273, 23)
        Me.Campo3Anagrafiche.TabIndex = 226
        '
        'Campo2Anagrafiche
        '
        Me.Campo2Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo2Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo2Anagrafiche.FormattingEnabled = True
        Me.Campo2Anagrafiche.Location = New System.Drawing.Point(2, 33)
        Me.Campo2Anagrafiche.Name = "Campo2Anagrafiche"
        Me.Campo2Anagrafiche.Size = New System.Drawing.Size(273, 23)
        Me.Campo2Anagrafiche.TabIndex = 225
        '
        'Campo1Anagrafiche
        '
        Me.Campo1Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo1Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo1Anagrafiche.FormattingEnabled = True
        Me.Campo1Anagrafiche.Location = New System.Drawing.Point(2, 9)
        Me.Campo1Anagrafiche.Name = "Campo1Anagrafiche"
        Me.Campo1Anagrafiche.Size = New System.Drawing.Size(273, 23)
        Me.Campo1Anagrafiche.TabIndex = 224
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Cerca)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox6.Location = New System.Drawing.Point(5, 558)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(277, 124)
        Me.GroupBox6.TabIndex = 306
        Me.GroupBox6.TabStop = False
        '
        'Cerca
        '
        Me.Cerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cerca.ForeColor = System.Drawing.Color.Black
        Me.Cerca.Image = CType(resources.GetObject("Cerca.Image"), System.Drawing.Image)
        Me.Cerca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cerca.Location = New System.Drawing.Point(1, 8)
        Me.Cerca.Name = "Cerca"
        Me.Cerca.Size = New System.Drawing.Size(275, 61)
        Me.Cerca.TabIndex = 0
        Me.Cerca.Text = "Aggiorna Elenco"
        Me.Cerca.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.LabelID)
        Me.GroupBox10.Controls.Add(Me.IDRicerca)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(5, 108)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(277, 33)
        Me.GroupBox10.TabIndex = 307
        Me.GroupBox10.TabStop = False
        '
        'LabelID
        '
        Me.LabelID.BackColor = System.Drawing.Color.White
        Me.LabelID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelID.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelID.ForeColor = System.Drawing.Color.Silver
        Me.LabelID.Location = New System.Drawing.Point(3, 10)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(268, 18)
        Me.LabelID.TabIndex = 556
        Me.LabelID.Text = "ID ..."
        Me.LabelID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IDRicerca
        '
        Me.IDRicerca.BackColor = System.Drawing.Color.White
        Me.IDRicerca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDRicerca.Location = New System.Drawing.Point(2, 9)
        Me.IDRicerca.Name = "IDRicerca"
        Me.IDRicerca.Size = New System.Drawing.Size(273, 21)
        Me.IDRicerca.TabIndex = 555
        Me.IDRicerca.TabStop = False
        '
        'F_Scadenzario
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBoxCampiParametriciAnagrafiche)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBoxAgente)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_Scadenzario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scadenzario"
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBoxAgente.ResumeLayout(False)
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBoxCampiParametriciAnagrafiche.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
