Partial Class F_InserimentoScadenza
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_InserimentoScadenza))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelIva = New System.Windows.Forms.Label()
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.LabelPagamento = New System.Windows.Forms.Label()
        Me.LabelRiferimento = New System.Windows.Forms.Label()
        Me.LabelDescrizione = New System.Windows.Forms.Label()
        Me.LabelAnagrafica = New System.Windows.Forms.Label()
        Me.LabelDataScadenza = New System.Windows.Forms.Label()
        Me.Pagamento = New System.Windows.Forms.ComboBox()
        Me.CodicePagamento = New System.Windows.Forms.TextBox()
        Me.Riferimento = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Descrizione = New System.Windows.Forms.TextBox()
        Me.Anagrafica = New System.Windows.Forms.ComboBox()
        Me.Data = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Nascosta = New System.Windows.Forms.RadioButton()
        Me.Visibile = New System.Windows.Forms.RadioButton()
        Me.Banca = New System.Windows.Forms.TextBox()
        Me.CodiceBanca = New System.Windows.Forms.ComboBox()
        Me.BancaFornitore = New System.Windows.Forms.TextBox()
        Me.IBANFornitore = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Indice = New System.Windows.Forms.TextBox()
        Me.DataSaldo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Pagato = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AbilitaDare = New System.Windows.Forms.RadioButton()
        Me.AbilitaAvere = New System.Windows.Forms.RadioButton()
        Me.Residuo = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Avere = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Dare = New System.Windows.Forms.TextBox()
        Me.Aperta = New System.Windows.Forms.RadioButton()
        Me.Insoluta = New System.Windows.Forms.RadioButton()
        Me.Saldata = New System.Windows.Forms.RadioButton()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBoxPagamenti = New System.Windows.Forms.GroupBox()
        Me.ContoPagamento = New System.Windows.Forms.ComboBox()
        Me.CodicePagamentoScadenza = New System.Windows.Forms.TextBox()
        Me.InserisciPagamento = New System.Windows.Forms.Button()
        Me.MetodoDiPagamento = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.IndicePagamento = New System.Windows.Forms.TextBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.ImportoPagamento = New System.Windows.Forms.TextBox()
        Me.DescrizionePagamento = New System.Windows.Forms.TextBox()
        Me.DataPagamento = New System.Windows.Forms.TextBox()
        Me.GroupBoxImporti = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBoxResiduoPagato = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBoxDareAvere = New System.Windows.Forms.GroupBox()
        Me.Note = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelIndice = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.IndiceDocumento = New System.Windows.Forms.TextBox()
        Me.ResetCampiCommessa = New System.Windows.Forms.Button()
        Me.IndiceCommessa = New System.Windows.Forms.ComboBox()
        Me.AnnotazioniCommessa = New System.Windows.Forms.TextBox()
        Me.DescrizioneCommessa = New System.Windows.Forms.ComboBox()
        Me.CodiceCommessa = New System.Windows.Forms.TextBox()
        Me.GroupBoxCommessa = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Inserisci = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cancella = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxNote = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBoxBancaPropria = New System.Windows.Forms.GroupBox()
        Me.GroupBoxBancaFornitore = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ContoSaldo = New System.Windows.Forms.ComboBox()
        Me.CodiceMetodoSaldo = New System.Windows.Forms.TextBox()
        Me.MetodoSaldo = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPagamenti.SuspendLayout()
        Me.GroupBoxImporti.SuspendLayout()
        Me.GroupBoxResiduoPagato.SuspendLayout()
        Me.GroupBoxDareAvere.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBoxCommessa.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBoxNote.SuspendLayout()
        Me.GroupBoxBancaPropria.SuspendLayout()
        Me.GroupBoxBancaFornitore.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelIva)
        Me.GroupBox1.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox1.Controls.Add(Me.LabelPagamento)
        Me.GroupBox1.Controls.Add(Me.LabelRiferimento)
        Me.GroupBox1.Controls.Add(Me.LabelDescrizione)
        Me.GroupBox1.Controls.Add(Me.LabelAnagrafica)
        Me.GroupBox1.Controls.Add(Me.LabelDataScadenza)
        Me.GroupBox1.Controls.Add(Me.Pagamento)
        Me.GroupBox1.Controls.Add(Me.CodicePagamento)
        Me.GroupBox1.Controls.Add(Me.Riferimento)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Descrizione)
        Me.GroupBox1.Controls.Add(Me.Anagrafica)
        Me.GroupBox1.Controls.Add(Me.Data)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(368, 144)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'LabelIva
        '
        Me.LabelIva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelIva.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIva.ForeColor = System.Drawing.Color.DimGray
        Me.LabelIva.Location = New System.Drawing.Point(179, 9)
        Me.LabelIva.Name = "LabelIva"
        Me.LabelIva.Size = New System.Drawing.Size(180, 16)
        Me.LabelIva.TabIndex = 183
        Me.LabelIva.Text = "Iva: ""Immediata"""
        Me.LabelIva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(264, 50)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(45, 23)
        Me.IndiceAnagrafica.TabIndex = 178
        Me.IndiceAnagrafica.Visible = False
        '
        'LabelPagamento
        '
        Me.LabelPagamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPagamento.BackColor = System.Drawing.Color.White
        Me.LabelPagamento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPagamento.ForeColor = System.Drawing.Color.Silver
        Me.LabelPagamento.Location = New System.Drawing.Point(53, 119)
        Me.LabelPagamento.Name = "LabelPagamento"
        Me.LabelPagamento.Size = New System.Drawing.Size(294, 21)
        Me.LabelPagamento.TabIndex = 553
        Me.LabelPagamento.Text = "Pagamento ..."
        Me.LabelPagamento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRiferimento
        '
        Me.LabelRiferimento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelRiferimento.BackColor = System.Drawing.Color.White
        Me.LabelRiferimento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRiferimento.ForeColor = System.Drawing.Color.Silver
        Me.LabelRiferimento.Location = New System.Drawing.Point(5, 97)
        Me.LabelRiferimento.Name = "LabelRiferimento"
        Me.LabelRiferimento.Size = New System.Drawing.Size(357, 19)
        Me.LabelRiferimento.TabIndex = 552
        Me.LabelRiferimento.Text = "Riferimento ..."
        Me.LabelRiferimento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDescrizione
        '
        Me.LabelDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizione.BackColor = System.Drawing.Color.White
        Me.LabelDescrizione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizione.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizione.Location = New System.Drawing.Point(5, 75)
        Me.LabelDescrizione.Name = "LabelDescrizione"
        Me.LabelDescrizione.Size = New System.Drawing.Size(357, 19)
        Me.LabelDescrizione.TabIndex = 551
        Me.LabelDescrizione.Text = "Descrizione ..."
        Me.LabelDescrizione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAnagrafica
        '
        Me.LabelAnagrafica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAnagrafica.BackColor = System.Drawing.Color.White
        Me.LabelAnagrafica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnagrafica.ForeColor = System.Drawing.Color.Silver
        Me.LabelAnagrafica.Location = New System.Drawing.Point(5, 51)
        Me.LabelAnagrafica.Name = "LabelAnagrafica"
        Me.LabelAnagrafica.Size = New System.Drawing.Size(340, 21)
        Me.LabelAnagrafica.TabIndex = 550
        Me.LabelAnagrafica.Text = "Anagrafica ..."
        Me.LabelAnagrafica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDataScadenza
        '
        Me.LabelDataScadenza.BackColor = System.Drawing.SystemColors.Info
        Me.LabelDataScadenza.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDataScadenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDataScadenza.ForeColor = System.Drawing.Color.Silver
        Me.LabelDataScadenza.Location = New System.Drawing.Point(4, 29)
        Me.LabelDataScadenza.Name = "LabelDataScadenza"
        Me.LabelDataScadenza.Size = New System.Drawing.Size(95, 18)
        Me.LabelDataScadenza.TabIndex = 549
        Me.LabelDataScadenza.Text = "Data Scad ..."
        Me.LabelDataScadenza.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pagamento
        '
        Me.Pagamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pagamento.BackColor = System.Drawing.Color.White
        Me.Pagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagamento.FormattingEnabled = True
        Me.Pagamento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pagamento.IntegralHeight = False
        Me.Pagamento.ItemHeight = 15
        Me.Pagamento.Location = New System.Drawing.Point(52, 118)
        Me.Pagamento.MaxLength = 255
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.Size = New System.Drawing.Size(314, 23)
        Me.Pagamento.TabIndex = 5
        '
        'CodicePagamento
        '
        Me.CodicePagamento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodicePagamento.Enabled = False
        Me.CodicePagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamento.Location = New System.Drawing.Point(2, 118)
        Me.CodicePagamento.MaxLength = 255
        Me.CodicePagamento.Multiline = True
        Me.CodicePagamento.Name = "CodicePagamento"
        Me.CodicePagamento.ReadOnly = True
        Me.CodicePagamento.Size = New System.Drawing.Size(49, 23)
        Me.CodicePagamento.TabIndex = 4
        Me.CodicePagamento.TabStop = False
        '
        'Riferimento
        '
        Me.Riferimento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Riferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riferimento.Location = New System.Drawing.Point(2, 96)
        Me.Riferimento.MaxLength = 255
        Me.Riferimento.Name = "Riferimento"
        Me.Riferimento.Size = New System.Drawing.Size(364, 21)
        Me.Riferimento.TabIndex = 3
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
        Me.Label19.Size = New System.Drawing.Size(364, 18)
        Me.Label19.TabIndex = 261
        Me.Label19.Text = "Dati Scadenza"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Descrizione
        '
        Me.Descrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Descrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione.Location = New System.Drawing.Point(2, 74)
        Me.Descrizione.MaxLength = 255
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Size = New System.Drawing.Size(364, 21)
        Me.Descrizione.TabIndex = 2
        '
        'Anagrafica
        '
        Me.Anagrafica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Anagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anagrafica.FormattingEnabled = True
        Me.Anagrafica.IntegralHeight = False
        Me.Anagrafica.Location = New System.Drawing.Point(2, 50)
        Me.Anagrafica.MaxLength = 255
        Me.Anagrafica.Name = "Anagrafica"
        Me.Anagrafica.Size = New System.Drawing.Size(364, 23)
        Me.Anagrafica.TabIndex = 1
        '
        'Data
        '
        Me.Data.BackColor = System.Drawing.SystemColors.Info
        Me.Data.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data.Location = New System.Drawing.Point(2, 28)
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(99, 21)
        Me.Data.TabIndex = 0
        Me.Data.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Nascosta)
        Me.GroupBox3.Controls.Add(Me.Visibile)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 3.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(107, 81)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(264, 24)
        Me.GroupBox3.TabIndex = 153
        Me.GroupBox3.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(74, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(12, 16)
        Me.Label13.TabIndex = 152
        Me.Label13.Text = "/"
        '
        'Nascosta
        '
        Me.Nascosta.AutoSize = True
        Me.Nascosta.BackColor = System.Drawing.Color.Transparent
        Me.Nascosta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Nascosta.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nascosta.ForeColor = System.Drawing.Color.DimGray
        Me.Nascosta.Location = New System.Drawing.Point(90, 3)
        Me.Nascosta.Name = "Nascosta"
        Me.Nascosta.Size = New System.Drawing.Size(81, 20)
        Me.Nascosta.TabIndex = 149
        Me.Nascosta.Text = "Nascosta"
        Me.Nascosta.UseVisualStyleBackColor = False
        '
        'Visibile
        '
        Me.Visibile.AutoSize = True
        Me.Visibile.BackColor = System.Drawing.Color.Transparent
        Me.Visibile.Checked = True
        Me.Visibile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Visibile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Visibile.ForeColor = System.Drawing.Color.DimGray
        Me.Visibile.Location = New System.Drawing.Point(6, 3)
        Me.Visibile.Name = "Visibile"
        Me.Visibile.Size = New System.Drawing.Size(68, 20)
        Me.Visibile.TabIndex = 148
        Me.Visibile.TabStop = True
        Me.Visibile.Text = "Visibile"
        Me.Visibile.UseVisualStyleBackColor = False
        '
        'Banca
        '
        Me.Banca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Banca.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Banca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Banca.Location = New System.Drawing.Point(88, 25)
        Me.Banca.MaxLength = 255
        Me.Banca.Multiline = True
        Me.Banca.Name = "Banca"
        Me.Banca.ReadOnly = True
        Me.Banca.Size = New System.Drawing.Size(278, 23)
        Me.Banca.TabIndex = 1
        Me.Banca.TabStop = False
        '
        'CodiceBanca
        '
        Me.CodiceBanca.BackColor = System.Drawing.Color.White
        Me.CodiceBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceBanca.FormattingEnabled = True
        Me.CodiceBanca.IntegralHeight = False
        Me.CodiceBanca.Location = New System.Drawing.Point(2, 25)
        Me.CodiceBanca.Name = "CodiceBanca"
        Me.CodiceBanca.Size = New System.Drawing.Size(85, 23)
        Me.CodiceBanca.TabIndex = 0
        '
        'BancaFornitore
        '
        Me.BancaFornitore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BancaFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BancaFornitore.Location = New System.Drawing.Point(2, 25)
        Me.BancaFornitore.MaxLength = 255
        Me.BancaFornitore.Multiline = True
        Me.BancaFornitore.Name = "BancaFornitore"
        Me.BancaFornitore.Size = New System.Drawing.Size(133, 23)
        Me.BancaFornitore.TabIndex = 2
        Me.BancaFornitore.WordWrap = False
        '
        'IBANFornitore
        '
        Me.IBANFornitore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IBANFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IBANFornitore.Location = New System.Drawing.Point(136, 25)
        Me.IBANFornitore.MaxLength = 255
        Me.IBANFornitore.Multiline = True
        Me.IBANFornitore.Name = "IBANFornitore"
        Me.IBANFornitore.Size = New System.Drawing.Size(230, 23)
        Me.IBANFornitore.TabIndex = 3
        Me.IBANFornitore.WordWrap = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(2, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(364, 16)
        Me.Label1.TabIndex = 555
        Me.Label1.Text = "Banca propria"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.Location = New System.Drawing.Point(299, 12)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(36, 20)
        Me.Indice.TabIndex = 177
        Me.Indice.Visible = False
        '
        'DataSaldo
        '
        Me.DataSaldo.BackColor = System.Drawing.Color.LightGray
        Me.DataSaldo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataSaldo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DataSaldo.Enabled = False
        Me.DataSaldo.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataSaldo.ForeColor = System.Drawing.Color.Blue
        Me.DataSaldo.Location = New System.Drawing.Point(7, 30)
        Me.DataSaldo.Name = "DataSaldo"
        Me.DataSaldo.ReadOnly = True
        Me.DataSaldo.Size = New System.Drawing.Size(75, 15)
        Me.DataSaldo.TabIndex = 184
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 36)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 15)
        Me.Label10.TabIndex = 188
        Me.Label10.Text = "Pagato:"
        '
        'Pagato
        '
        Me.Pagato.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagato.Location = New System.Drawing.Point(60, 33)
        Me.Pagato.Name = "Pagato"
        Me.Pagato.ReadOnly = True
        Me.Pagato.Size = New System.Drawing.Size(90, 21)
        Me.Pagato.TabIndex = 187
        Me.Pagato.TabStop = False
        Me.Pagato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 15)
        Me.Label6.TabIndex = 186
        Me.Label6.Text = "Residuo:"
        '
        'AbilitaDare
        '
        Me.AbilitaDare.AutoSize = True
        Me.AbilitaDare.BackColor = System.Drawing.Color.Transparent
        Me.AbilitaDare.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaDare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaDare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaDare.Location = New System.Drawing.Point(9, 10)
        Me.AbilitaDare.Name = "AbilitaDare"
        Me.AbilitaDare.Size = New System.Drawing.Size(55, 19)
        Me.AbilitaDare.TabIndex = 182
        Me.AbilitaDare.Text = "Dare:"
        Me.AbilitaDare.UseVisualStyleBackColor = False
        '
        'AbilitaAvere
        '
        Me.AbilitaAvere.AutoSize = True
        Me.AbilitaAvere.BackColor = System.Drawing.Color.Transparent
        Me.AbilitaAvere.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaAvere.Checked = True
        Me.AbilitaAvere.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaAvere.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaAvere.Location = New System.Drawing.Point(3, 33)
        Me.AbilitaAvere.Name = "AbilitaAvere"
        Me.AbilitaAvere.Size = New System.Drawing.Size(61, 19)
        Me.AbilitaAvere.TabIndex = 181
        Me.AbilitaAvere.TabStop = True
        Me.AbilitaAvere.Text = "Avere:"
        Me.AbilitaAvere.UseVisualStyleBackColor = False
        '
        'Residuo
        '
        Me.Residuo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Residuo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Residuo.Location = New System.Drawing.Point(60, 10)
        Me.Residuo.Name = "Residuo"
        Me.Residuo.ReadOnly = True
        Me.Residuo.Size = New System.Drawing.Size(90, 21)
        Me.Residuo.TabIndex = 184
        Me.Residuo.TabStop = False
        Me.Residuo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(162, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 15)
        Me.Label9.TabIndex = 181
        Me.Label9.Text = "€"
        '
        'Avere
        '
        Me.Avere.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Avere.Enabled = False
        Me.Avere.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Avere.Location = New System.Drawing.Point(70, 33)
        Me.Avere.Name = "Avere"
        Me.Avere.Size = New System.Drawing.Size(90, 21)
        Me.Avere.TabIndex = 7
        Me.Avere.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Enabled = False
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(162, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 15)
        Me.Label7.TabIndex = 174
        Me.Label7.Text = "€"
        '
        'Dare
        '
        Me.Dare.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Dare.Enabled = False
        Me.Dare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dare.Location = New System.Drawing.Point(70, 10)
        Me.Dare.Name = "Dare"
        Me.Dare.Size = New System.Drawing.Size(90, 21)
        Me.Dare.TabIndex = 6
        Me.Dare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aperta
        '
        Me.Aperta.AutoSize = True
        Me.Aperta.BackColor = System.Drawing.Color.Transparent
        Me.Aperta.Checked = True
        Me.Aperta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Aperta.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aperta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Aperta.Location = New System.Drawing.Point(7, 28)
        Me.Aperta.Name = "Aperta"
        Me.Aperta.Size = New System.Drawing.Size(63, 19)
        Me.Aperta.TabIndex = 148
        Me.Aperta.TabStop = True
        Me.Aperta.Text = "Aperta"
        Me.Aperta.UseVisualStyleBackColor = False
        '
        'Insoluta
        '
        Me.Insoluta.AutoSize = True
        Me.Insoluta.BackColor = System.Drawing.Color.Transparent
        Me.Insoluta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Insoluta.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Insoluta.ForeColor = System.Drawing.Color.DimGray
        Me.Insoluta.Location = New System.Drawing.Point(225, 28)
        Me.Insoluta.Name = "Insoluta"
        Me.Insoluta.Size = New System.Drawing.Size(70, 19)
        Me.Insoluta.TabIndex = 147
        Me.Insoluta.Text = "Insoluta"
        Me.Insoluta.UseVisualStyleBackColor = False
        '
        'Saldata
        '
        Me.Saldata.AutoSize = True
        Me.Saldata.BackColor = System.Drawing.Color.Transparent
        Me.Saldata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Saldata.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Saldata.ForeColor = System.Drawing.Color.DimGray
        Me.Saldata.Location = New System.Drawing.Point(413, 28)
        Me.Saldata.Name = "Saldata"
        Me.Saldata.Size = New System.Drawing.Size(68, 19)
        Me.Saldata.TabIndex = 149
        Me.Saldata.Text = "Saldata"
        Me.Saldata.UseVisualStyleBackColor = False
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.White
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(3, 51)
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(544, 192)
        Me.Griglia.TabIndex = 147
        Me.Griglia.TabStop = False
        '
        'GroupBoxPagamenti
        '
        Me.GroupBoxPagamenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxPagamenti.BackColor = System.Drawing.Color.LightGray
        Me.GroupBoxPagamenti.Controls.Add(Me.ContoPagamento)
        Me.GroupBoxPagamenti.Controls.Add(Me.CodicePagamentoScadenza)
        Me.GroupBoxPagamenti.Controls.Add(Me.InserisciPagamento)
        Me.GroupBoxPagamenti.Controls.Add(Me.MetodoDiPagamento)
        Me.GroupBoxPagamenti.Controls.Add(Me.Label15)
        Me.GroupBoxPagamenti.Controls.Add(Me.IndicePagamento)
        Me.GroupBoxPagamenti.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBoxPagamenti.Controls.Add(Me.ImportoPagamento)
        Me.GroupBoxPagamenti.Controls.Add(Me.DescrizionePagamento)
        Me.GroupBoxPagamenti.Controls.Add(Me.DataPagamento)
        Me.GroupBoxPagamenti.Controls.Add(Me.Griglia)
        Me.GroupBoxPagamenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxPagamenti.Location = New System.Drawing.Point(4, 97)
        Me.GroupBoxPagamenti.Name = "GroupBoxPagamenti"
        Me.GroupBoxPagamenti.Size = New System.Drawing.Size(550, 247)
        Me.GroupBoxPagamenti.TabIndex = 152
        Me.GroupBoxPagamenti.TabStop = False
        '
        'ContoPagamento
        '
        Me.ContoPagamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContoPagamento.BackColor = System.Drawing.Color.White
        Me.ContoPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ContoPagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ContoPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContoPagamento.FormattingEnabled = True
        Me.ContoPagamento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ContoPagamento.IntegralHeight = False
        Me.ContoPagamento.ItemHeight = 15
        Me.ContoPagamento.Location = New System.Drawing.Point(346, 27)
        Me.ContoPagamento.MaxLength = 255
        Me.ContoPagamento.Name = "ContoPagamento"
        Me.ContoPagamento.Size = New System.Drawing.Size(101, 23)
        Me.ContoPagamento.TabIndex = 3
        '
        'CodicePagamentoScadenza
        '
        Me.CodicePagamentoScadenza.Enabled = False
        Me.CodicePagamentoScadenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamentoScadenza.Location = New System.Drawing.Point(194, 27)
        Me.CodicePagamentoScadenza.MaxLength = 255
        Me.CodicePagamentoScadenza.Multiline = True
        Me.CodicePagamentoScadenza.Name = "CodicePagamentoScadenza"
        Me.CodicePagamentoScadenza.ReadOnly = True
        Me.CodicePagamentoScadenza.Size = New System.Drawing.Size(27, 23)
        Me.CodicePagamentoScadenza.TabIndex = 248
        '
        'InserisciPagamento
        '
        Me.InserisciPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InserisciPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciPagamento.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InserisciPagamento.Location = New System.Drawing.Point(518, 26)
        Me.InserisciPagamento.Name = "InserisciPagamento"
        Me.InserisciPagamento.Size = New System.Drawing.Size(30, 25)
        Me.InserisciPagamento.TabIndex = 5
        Me.InserisciPagamento.TabStop = False
        Me.InserisciPagamento.Text = "»"
        Me.InserisciPagamento.UseVisualStyleBackColor = True
        '
        'MetodoDiPagamento
        '
        Me.MetodoDiPagamento.BackColor = System.Drawing.Color.White
        Me.MetodoDiPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MetodoDiPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetodoDiPagamento.FormattingEnabled = True
        Me.MetodoDiPagamento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MetodoDiPagamento.IntegralHeight = False
        Me.MetodoDiPagamento.ItemHeight = 15
        Me.MetodoDiPagamento.Location = New System.Drawing.Point(222, 27)
        Me.MetodoDiPagamento.MaxLength = 255
        Me.MetodoDiPagamento.Name = "MetodoDiPagamento"
        Me.MetodoDiPagamento.Size = New System.Drawing.Size(123, 23)
        Me.MetodoDiPagamento.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(2, 9)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(546, 16)
        Me.Label15.TabIndex = 260
        Me.Label15.Text = "Pagamenti Associati Scadenza"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IndicePagamento
        '
        Me.IndicePagamento.BackColor = System.Drawing.Color.Red
        Me.IndicePagamento.Location = New System.Drawing.Point(69, 96)
        Me.IndicePagamento.Name = "IndicePagamento"
        Me.IndicePagamento.Size = New System.Drawing.Size(36, 21)
        Me.IndicePagamento.TabIndex = 178
        Me.IndicePagamento.Visible = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(111, 96)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 21)
        Me.PulsantePerImmagine.TabIndex = 152
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'ImportoPagamento
        '
        Me.ImportoPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImportoPagamento.Location = New System.Drawing.Point(448, 27)
        Me.ImportoPagamento.Multiline = True
        Me.ImportoPagamento.Name = "ImportoPagamento"
        Me.ImportoPagamento.Size = New System.Drawing.Size(70, 23)
        Me.ImportoPagamento.TabIndex = 4
        Me.ImportoPagamento.TabStop = False
        Me.ImportoPagamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DescrizionePagamento
        '
        Me.DescrizionePagamento.Location = New System.Drawing.Point(79, 27)
        Me.DescrizionePagamento.Multiline = True
        Me.DescrizionePagamento.Name = "DescrizionePagamento"
        Me.DescrizionePagamento.Size = New System.Drawing.Size(114, 23)
        Me.DescrizionePagamento.TabIndex = 1
        Me.DescrizionePagamento.TabStop = False
        '
        'DataPagamento
        '
        Me.DataPagamento.Location = New System.Drawing.Point(3, 27)
        Me.DataPagamento.Multiline = True
        Me.DataPagamento.Name = "DataPagamento"
        Me.DataPagamento.Size = New System.Drawing.Size(75, 23)
        Me.DataPagamento.TabIndex = 0
        Me.DataPagamento.TabStop = False
        Me.DataPagamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxImporti
        '
        Me.GroupBoxImporti.Controls.Add(Me.Label8)
        Me.GroupBoxImporti.Controls.Add(Me.GroupBoxResiduoPagato)
        Me.GroupBoxImporti.Controls.Add(Me.GroupBoxDareAvere)
        Me.GroupBoxImporti.Location = New System.Drawing.Point(5, 434)
        Me.GroupBoxImporti.Name = "GroupBoxImporti"
        Me.GroupBoxImporti.Size = New System.Drawing.Size(368, 87)
        Me.GroupBoxImporti.TabIndex = 154
        Me.GroupBoxImporti.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(2, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(364, 16)
        Me.Label8.TabIndex = 262
        Me.Label8.Text = "Totali Scadenza"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxResiduoPagato
        '
        Me.GroupBoxResiduoPagato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxResiduoPagato.Controls.Add(Me.Label20)
        Me.GroupBoxResiduoPagato.Controls.Add(Me.Label21)
        Me.GroupBoxResiduoPagato.Controls.Add(Me.Residuo)
        Me.GroupBoxResiduoPagato.Controls.Add(Me.Label6)
        Me.GroupBoxResiduoPagato.Controls.Add(Me.Pagato)
        Me.GroupBoxResiduoPagato.Controls.Add(Me.Label10)
        Me.GroupBoxResiduoPagato.Location = New System.Drawing.Point(191, 22)
        Me.GroupBoxResiduoPagato.Name = "GroupBoxResiduoPagato"
        Me.GroupBoxResiduoPagato.Size = New System.Drawing.Size(170, 59)
        Me.GroupBoxResiduoPagato.TabIndex = 264
        Me.GroupBoxResiduoPagato.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Enabled = False
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(151, 35)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(14, 15)
        Me.Label20.TabIndex = 190
        Me.Label20.Text = "€"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Enabled = False
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(151, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(14, 15)
        Me.Label21.TabIndex = 189
        Me.Label21.Text = "€"
        '
        'GroupBoxDareAvere
        '
        Me.GroupBoxDareAvere.Controls.Add(Me.Dare)
        Me.GroupBoxDareAvere.Controls.Add(Me.Label9)
        Me.GroupBoxDareAvere.Controls.Add(Me.Avere)
        Me.GroupBoxDareAvere.Controls.Add(Me.Label7)
        Me.GroupBoxDareAvere.Controls.Add(Me.AbilitaAvere)
        Me.GroupBoxDareAvere.Controls.Add(Me.AbilitaDare)
        Me.GroupBoxDareAvere.Location = New System.Drawing.Point(6, 22)
        Me.GroupBoxDareAvere.Name = "GroupBoxDareAvere"
        Me.GroupBoxDareAvere.Size = New System.Drawing.Size(180, 59)
        Me.GroupBoxDareAvere.TabIndex = 263
        Me.GroupBoxDareAvere.TabStop = False
        '
        'Note
        '
        Me.Note.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Note.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Note.Location = New System.Drawing.Point(2, 25)
        Me.Note.Multiline = True
        Me.Note.Name = "Note"
        Me.Note.Size = New System.Drawing.Size(558, 84)
        Me.Note.TabIndex = 7
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Aperta)
        Me.GroupBox4.Controls.Add(Me.LabelIndice)
        Me.GroupBox4.Controls.Add(Me.Insoluta)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.Saldata)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GroupBox4.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(550, 52)
        Me.GroupBox4.TabIndex = 261
        Me.GroupBox4.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(352, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(12, 16)
        Me.Label11.TabIndex = 565
        Me.Label11.Text = "/"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(155, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 16)
        Me.Label2.TabIndex = 264
        Me.Label2.Text = "/"
        '
        'LabelIndice
        '
        Me.LabelIndice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIndice.BackColor = System.Drawing.Color.DarkGray
        Me.LabelIndice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndice.ForeColor = System.Drawing.Color.White
        Me.LabelIndice.Location = New System.Drawing.Point(883, 11)
        Me.LabelIndice.Name = "LabelIndice"
        Me.LabelIndice.Size = New System.Drawing.Size(315, 13)
        Me.LabelIndice.TabIndex = 263
        Me.LabelIndice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.Gray
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(2, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(546, 16)
        Me.Label18.TabIndex = 261
        Me.Label18.Text = "Stato Scadenza"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IndiceDocumento
        '
        Me.IndiceDocumento.BackColor = System.Drawing.Color.Red
        Me.IndiceDocumento.Location = New System.Drawing.Point(258, 12)
        Me.IndiceDocumento.Name = "IndiceDocumento"
        Me.IndiceDocumento.Size = New System.Drawing.Size(36, 20)
        Me.IndiceDocumento.TabIndex = 184
        Me.IndiceDocumento.Visible = False
        '
        'ResetCampiCommessa
        '
        Me.ResetCampiCommessa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCampiCommessa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiCommessa.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiCommessa.Image = CType(resources.GetObject("ResetCampiCommessa.Image"), System.Drawing.Image)
        Me.ResetCampiCommessa.Location = New System.Drawing.Point(340, 24)
        Me.ResetCampiCommessa.Name = "ResetCampiCommessa"
        Me.ResetCampiCommessa.Size = New System.Drawing.Size(27, 25)
        Me.ResetCampiCommessa.TabIndex = 271
        Me.ResetCampiCommessa.TabStop = False
        Me.ResetCampiCommessa.UseVisualStyleBackColor = True
        '
        'IndiceCommessa
        '
        Me.IndiceCommessa.BackColor = System.Drawing.Color.Red
        Me.IndiceCommessa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IndiceCommessa.FormattingEnabled = True
        Me.IndiceCommessa.Location = New System.Drawing.Point(108, 90)
        Me.IndiceCommessa.Name = "IndiceCommessa"
        Me.IndiceCommessa.Size = New System.Drawing.Size(48, 21)
        Me.IndiceCommessa.TabIndex = 269
        Me.IndiceCommessa.TabStop = False
        Me.IndiceCommessa.Visible = False
        '
        'AnnotazioniCommessa
        '
        Me.AnnotazioniCommessa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AnnotazioniCommessa.BackColor = System.Drawing.Color.White
        Me.AnnotazioniCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnotazioniCommessa.Location = New System.Drawing.Point(2, 49)
        Me.AnnotazioniCommessa.MaxLength = 255
        Me.AnnotazioniCommessa.Multiline = True
        Me.AnnotazioniCommessa.Name = "AnnotazioniCommessa"
        Me.AnnotazioniCommessa.ReadOnly = True
        Me.AnnotazioniCommessa.Size = New System.Drawing.Size(364, 85)
        Me.AnnotazioniCommessa.TabIndex = 267
        '
        'DescrizioneCommessa
        '
        Me.DescrizioneCommessa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescrizioneCommessa.BackColor = System.Drawing.Color.White
        Me.DescrizioneCommessa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DescrizioneCommessa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DescrizioneCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneCommessa.FormattingEnabled = True
        Me.DescrizioneCommessa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescrizioneCommessa.IntegralHeight = False
        Me.DescrizioneCommessa.ItemHeight = 15
        Me.DescrizioneCommessa.Location = New System.Drawing.Point(77, 25)
        Me.DescrizioneCommessa.MaxLength = 255
        Me.DescrizioneCommessa.Name = "DescrizioneCommessa"
        Me.DescrizioneCommessa.Size = New System.Drawing.Size(263, 23)
        Me.DescrizioneCommessa.TabIndex = 264
        '
        'CodiceCommessa
        '
        Me.CodiceCommessa.BackColor = System.Drawing.Color.White
        Me.CodiceCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCommessa.Location = New System.Drawing.Point(2, 25)
        Me.CodiceCommessa.Multiline = True
        Me.CodiceCommessa.Name = "CodiceCommessa"
        Me.CodiceCommessa.Size = New System.Drawing.Size(74, 23)
        Me.CodiceCommessa.TabIndex = 263
        '
        'GroupBoxCommessa
        '
        Me.GroupBoxCommessa.Controls.Add(Me.IndiceCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.DescrizioneCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.ResetCampiCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.Label22)
        Me.GroupBoxCommessa.Controls.Add(Me.CodiceCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.AnnotazioniCommessa)
        Me.GroupBoxCommessa.Location = New System.Drawing.Point(5, 298)
        Me.GroupBoxCommessa.Name = "GroupBoxCommessa"
        Me.GroupBoxCommessa.Size = New System.Drawing.Size(368, 137)
        Me.GroupBoxCommessa.TabIndex = 272
        Me.GroupBoxCommessa.TabStop = False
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
        Me.Label22.Size = New System.Drawing.Size(364, 16)
        Me.Label22.TabIndex = 272
        Me.Label22.Text = "Commessa"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-6, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(959, 6)
        Me.ProgressBarMenu.TabIndex = 561
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(633, 4)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(251, 43)
        Me.LabelMenuTitolo.TabIndex = 560
        Me.LabelMenuTitolo.Text = "» scadenza ..."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Inserisci, Me.Cancella})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(947, 50)
        Me.MenuStrip1.TabIndex = 559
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
        'Inserisci
        '
        Me.Inserisci.AutoSize = False
        Me.Inserisci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inserisci.ForeColor = System.Drawing.Color.Black
        Me.Inserisci.Image = CType(resources.GetObject("Inserisci.Image"), System.Drawing.Image)
        Me.Inserisci.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Inserisci.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Inserisci.Name = "Inserisci"
        Me.Inserisci.Size = New System.Drawing.Size(80, 50)
        Me.Inserisci.Text = "Salva"
        Me.Inserisci.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Inserisci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Cancella
        '
        Me.Cancella.AutoSize = False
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
        Me.Cancella.Visible = False
        '
        'GroupBoxNote
        '
        Me.GroupBoxNote.Controls.Add(Me.Label3)
        Me.GroupBoxNote.Controls.Add(Me.Note)
        Me.GroupBoxNote.Location = New System.Drawing.Point(380, 55)
        Me.GroupBoxNote.Name = "GroupBoxNote"
        Me.GroupBoxNote.Size = New System.Drawing.Size(562, 112)
        Me.GroupBoxNote.TabIndex = 562
        Me.GroupBoxNote.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(2, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(558, 16)
        Me.Label3.TabIndex = 273
        Me.Label3.Text = "Annotazioni"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxBancaPropria
        '
        Me.GroupBoxBancaPropria.Controls.Add(Me.CodiceBanca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.Banca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.Label1)
        Me.GroupBoxBancaPropria.Location = New System.Drawing.Point(5, 201)
        Me.GroupBoxBancaPropria.Name = "GroupBoxBancaPropria"
        Me.GroupBoxBancaPropria.Size = New System.Drawing.Size(368, 51)
        Me.GroupBoxBancaPropria.TabIndex = 563
        Me.GroupBoxBancaPropria.TabStop = False
        '
        'GroupBoxBancaFornitore
        '
        Me.GroupBoxBancaFornitore.Controls.Add(Me.Label4)
        Me.GroupBoxBancaFornitore.Controls.Add(Me.BancaFornitore)
        Me.GroupBoxBancaFornitore.Controls.Add(Me.IBANFornitore)
        Me.GroupBoxBancaFornitore.Location = New System.Drawing.Point(5, 250)
        Me.GroupBoxBancaFornitore.Name = "GroupBoxBancaFornitore"
        Me.GroupBoxBancaFornitore.Size = New System.Drawing.Size(368, 51)
        Me.GroupBoxBancaFornitore.TabIndex = 564
        Me.GroupBoxBancaFornitore.TabStop = False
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
        Me.Label4.Size = New System.Drawing.Size(364, 16)
        Me.Label4.TabIndex = 555
        Me.Label4.Text = "Banca fornitore"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBoxPagamenti)
        Me.Panel1.Location = New System.Drawing.Point(380, 171)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(562, 350)
        Me.Panel1.TabIndex = 565
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.LightGray
        Me.GroupBox2.Controls.Add(Me.ContoSaldo)
        Me.GroupBox2.Controls.Add(Me.CodiceMetodoSaldo)
        Me.GroupBox2.Controls.Add(Me.MetodoSaldo)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.DataSaldo)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(550, 52)
        Me.GroupBox2.TabIndex = 564
        Me.GroupBox2.TabStop = False
        '
        'ContoSaldo
        '
        Me.ContoSaldo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ContoSaldo.BackColor = System.Drawing.Color.White
        Me.ContoSaldo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ContoSaldo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ContoSaldo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContoSaldo.FormattingEnabled = True
        Me.ContoSaldo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ContoSaldo.IntegralHeight = False
        Me.ContoSaldo.ItemHeight = 15
        Me.ContoSaldo.Location = New System.Drawing.Point(308, 26)
        Me.ContoSaldo.MaxLength = 255
        Me.ContoSaldo.Name = "ContoSaldo"
        Me.ContoSaldo.Size = New System.Drawing.Size(240, 23)
        Me.ContoSaldo.TabIndex = 565
        '
        'CodiceMetodoSaldo
        '
        Me.CodiceMetodoSaldo.Enabled = False
        Me.CodiceMetodoSaldo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMetodoSaldo.Location = New System.Drawing.Point(85, 26)
        Me.CodiceMetodoSaldo.MaxLength = 255
        Me.CodiceMetodoSaldo.Multiline = True
        Me.CodiceMetodoSaldo.Name = "CodiceMetodoSaldo"
        Me.CodiceMetodoSaldo.ReadOnly = True
        Me.CodiceMetodoSaldo.Size = New System.Drawing.Size(35, 23)
        Me.CodiceMetodoSaldo.TabIndex = 557
        '
        'MetodoSaldo
        '
        Me.MetodoSaldo.BackColor = System.Drawing.Color.White
        Me.MetodoSaldo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MetodoSaldo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetodoSaldo.FormattingEnabled = True
        Me.MetodoSaldo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MetodoSaldo.IntegralHeight = False
        Me.MetodoSaldo.ItemHeight = 15
        Me.MetodoSaldo.Location = New System.Drawing.Point(121, 26)
        Me.MetodoSaldo.MaxLength = 255
        Me.MetodoSaldo.Name = "MetodoSaldo"
        Me.MetodoSaldo.Size = New System.Drawing.Size(186, 23)
        Me.MetodoSaldo.TabIndex = 556
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Gray
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(2, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(546, 16)
        Me.Label5.TabIndex = 555
        Me.Label5.Text = "Data Saldo      /  Metodo Pagamento                                   / Conto"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F_InserimentoScadenza
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(947, 526)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.IndiceDocumento)
        Me.Controls.Add(Me.Indice)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBoxBancaPropria)
        Me.Controls.Add(Me.GroupBoxBancaFornitore)
        Me.Controls.Add(Me.GroupBoxCommessa)
        Me.Controls.Add(Me.GroupBoxNote)
        Me.Controls.Add(Me.GroupBoxImporti)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(963, 565)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(963, 565)
        Me.Name = "F_InserimentoScadenza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inserimento / Modifica Scadenza"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPagamenti.ResumeLayout(False)
        Me.GroupBoxPagamenti.PerformLayout()
        Me.GroupBoxImporti.ResumeLayout(False)
        Me.GroupBoxResiduoPagato.ResumeLayout(False)
        Me.GroupBoxResiduoPagato.PerformLayout()
        Me.GroupBoxDareAvere.ResumeLayout(False)
        Me.GroupBoxDareAvere.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBoxCommessa.ResumeLayout(False)
        Me.GroupBoxCommessa.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBoxNote.ResumeLayout(False)
        Me.GroupBoxNote.PerformLayout()
        Me.GroupBoxBancaPropria.ResumeLayout(False)
        Me.GroupBoxBancaPropria.PerformLayout()
        Me.GroupBoxBancaFornitore.ResumeLayout(False)
        Me.GroupBoxBancaFornitore.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
