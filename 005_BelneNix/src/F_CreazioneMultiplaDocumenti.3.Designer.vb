Partial Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaDocumenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Documento = New System.Windows.Forms.ComboBox()
        Me.NumeroPrimoDocumento = New System.Windows.Forms.TextBox()
        Me.SeriePrimoDocumento = New System.Windows.Forms.TextBox()
        Me.DataPrimoDocumento = New System.Windows.Forms.TextBox()
        Me.CodicePrimoDocumento = New System.Windows.Forms.ComboBox()
        Me.TipoPrimoDocumento = New System.Windows.Forms.TextBox()
        Me.GruppoNumerazionePrimoDocumento = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Pagamento = New System.Windows.Forms.ComboBox()
        Me.CodicePagamento = New System.Windows.Forms.ComboBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.NonUtilizzarePagamentoCliente = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.NonUtilizzareScontoCliente = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox()
        Me.RagioneSociale = New System.Windows.Forms.ComboBox()
        Me.ResetCampiAnagrafica = New System.Windows.Forms.Button()
        Me.AggiungiCliente = New System.Windows.Forms.Button()
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.GrigliaClienti = New System.Windows.Forms.DataGridView()
        Me.InserisciClientiConFatturazioneAutomaticaAttiva = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LabelFattureDaCreare = New System.Windows.Forms.Label()
        Me.GroupBoxMagazzino = New System.Windows.Forms.GroupBox()
        Me.LabelMagazzino = New System.Windows.Forms.Label()
        Me.Magazzino = New System.Windows.Forms.ComboBox()
        Me.CodiceMagazzino = New System.Windows.Forms.ComboBox()
        Me.VisualizzaMagazziniInRighe = New System.Windows.Forms.CheckBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Listino = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ComboPrezziIvaInclusa = New System.Windows.Forms.ComboBox()
        Me.IvaInclusa = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ApriMagazzino = New System.Windows.Forms.Button()
        Me.GroupBoxInterventoRiparazioneEffettuata = New System.Windows.Forms.GroupBox()
        Me.LabelInterventoRiparazioneEffettuata = New System.Windows.Forms.Label()
        Me.RigheCreazioneMultiplaDocumenti = New BelneNix.DataGridViewEnterChangeCellAndNotRow()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.InfoArticoloNonDisponibile = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TotaleImponibile = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TotaleIva = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TotaleDocumento = New System.Windows.Forms.TextBox()
        Me.GroupBoxArticoli = New System.Windows.Forms.GroupBox()
        Me.CodiceRic = New System.Windows.Forms.TextBox()
        Me.DescrizioneRic = New System.Windows.Forms.TextBox()
        Me.CercaIniziali = New System.Windows.Forms.RadioButton()
        Me.CercaInQualunqueParte = New System.Windows.Forms.RadioButton()
        Me.NascondiPrezzoDiAcquisto = New System.Windows.Forms.CheckBox()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.QtaInserimentoArticoloInGriglia = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.InserisciArticolo = New System.Windows.Forms.Button()
        Me.AggiungiArticolo = New System.Windows.Forms.Button()
        Me.Campo1 = New System.Windows.Forms.ComboBox()
        Me.Campo2 = New System.Windows.Forms.ComboBox()
        Me.Campo3 = New System.Windows.Forms.ComboBox()
        Me.Campo4 = New System.Windows.Forms.ComboBox()
        Me.LabelCampo1 = New System.Windows.Forms.Label()
        Me.LabelCampo2 = New System.Windows.Forms.Label()
        Me.LabelCampo3 = New System.Windows.Forms.Label()
        Me.LabelCampo4 = New System.Windows.Forms.Label()
        Me.GrigliaArticoli = New System.Windows.Forms.DataGridView()
        Me.CodiceArticolo = New System.Windows.Forms.TextBox()
        Me.Combo4 = New System.Windows.Forms.ComboBox()
        Me.Combo5 = New System.Windows.Forms.ComboBox()
        Me.GroupBoxColori = New System.Windows.Forms.GroupBox()
        Me.ColoreSoldi = New System.Windows.Forms.Panel()
        Me.ColoreSelezioneSezione = New System.Windows.Forms.Panel()
        Me.ColorePIvaErrata = New System.Windows.Forms.Panel()
        Me.ColoreRossoRitenuta = New System.Windows.Forms.Panel()
        Me.ColorePagatoParzialmente = New System.Windows.Forms.Panel()
        Me.ColoreInfo = New System.Windows.Forms.Panel()
        Me.ColoreIva = New System.Windows.Forms.Panel()
        Me.TimerColonnaDescrizione = New System.Windows.Forms.Timer(Me.components)
        Me.TimerColonnaQta = New System.Windows.Forms.Timer(Me.components)
        Me.TimerArticoloNonDisponibile = New System.Windows.Forms.Timer(Me.components)
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBoxMagazzino.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBoxInterventoRiparazioneEffettuata.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBoxArticoli.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBoxColori.SuspendLayout()
        CType(Me.GrigliaClienti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RigheCreazioneMultiplaDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.CreaDocumenti})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 0
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'Chiudi
        '
        Me.Chiudi.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Chiudi.AutoSize = False
        Me.Chiudi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chiudi.ForeColor = System.Drawing.Color.Black
        Me.Chiudi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(60, 50)
        Me.Chiudi.Text = "Chiudi"
        '
        'CreaDocumenti
        '
        Me.CreaDocumenti.AutoSize = False
        Me.CreaDocumenti.Enabled = False
        Me.CreaDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaDocumenti.ForeColor = System.Drawing.Color.Black
        Me.CreaDocumenti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CreaDocumenti.Name = "CreaDocumenti"
        Me.CreaDocumenti.Size = New System.Drawing.Size(120, 50)
        Me.CreaDocumenti.Text = "Crea Documenti"
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 3
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(760, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(440, 43)
        Me.LabelMenuTitolo.TabIndex = 4
        Me.LabelMenuTitolo.Text = "» creazione multipla documenti ..."
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox1.Controls.Add(Me.GruppoNumerazionePrimoDocumento)
        Me.GroupBox1.Controls.Add(Me.TipoPrimoDocumento)
        Me.GroupBox1.Controls.Add(Me.CodicePrimoDocumento)
        Me.GroupBox1.Controls.Add(Me.DataPrimoDocumento)
        Me.GroupBox1.Controls.Add(Me.SeriePrimoDocumento)
        Me.GroupBox1.Controls.Add(Me.NumeroPrimoDocumento)
        Me.GroupBox1.Controls.Add(Me.Documento)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 78)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Location = New System.Drawing.Point(4, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(370, 18)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Documento da creare"
        '
        'Documento
        '
        Me.Documento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Documento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Documento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Documento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Documento.FormattingEnabled = True
        Me.Documento.IntegralHeight = False
        Me.Documento.Location = New System.Drawing.Point(2, 27)
        Me.Documento.Name = "Documento"
        Me.Documento.Size = New System.Drawing.Size(374, 23)
        Me.Documento.TabIndex = 7
        '
        'NumeroPrimoDocumento
        '
        Me.NumeroPrimoDocumento.BackColor = System.Drawing.Color.White
        Me.NumeroPrimoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroPrimoDocumento.MaxLength = 6
        Me.NumeroPrimoDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumeroPrimoDocumento.Location = New System.Drawing.Point(2, 51)
        Me.NumeroPrimoDocumento.Name = "NumeroPrimoDocumento"
        Me.NumeroPrimoDocumento.Size = New System.Drawing.Size(70, 23)
        Me.NumeroPrimoDocumento.TabIndex = 8
        '
        'SeriePrimoDocumento
        '
        Me.SeriePrimoDocumento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SeriePrimoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeriePrimoDocumento.Location = New System.Drawing.Point(73, 51)
        Me.SeriePrimoDocumento.Name = "SeriePrimoDocumento"
        Me.SeriePrimoDocumento.Size = New System.Drawing.Size(45, 23)
        Me.SeriePrimoDocumento.TabIndex = 9
        Me.SeriePrimoDocumento.TabStop = False
        '
        'DataPrimoDocumento
        '
        Me.DataPrimoDocumento.BackColor = System.Drawing.Color.White
        Me.DataPrimoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataPrimoDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataPrimoDocumento.Location = New System.Drawing.Point(119, 51)
        Me.DataPrimoDocumento.Name = "DataPrimoDocumento"
        Me.DataPrimoDocumento.Size = New System.Drawing.Size(80, 23)
        Me.DataPrimoDocumento.TabIndex = 10
        '
        'CodicePrimoDocumento
        '
        Me.CodicePrimoDocumento.BackColor = System.Drawing.Color.White
        Me.CodicePrimoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePrimoDocumento.FormattingEnabled = True
        Me.CodicePrimoDocumento.IntegralHeight = False
        Me.CodicePrimoDocumento.Location = New System.Drawing.Point(210, 51)
        Me.CodicePrimoDocumento.Name = "CodicePrimoDocumento"
        Me.CodicePrimoDocumento.Size = New System.Drawing.Size(60, 23)
        Me.CodicePrimoDocumento.TabIndex = 11
        Me.CodicePrimoDocumento.TabStop = False
        Me.CodicePrimoDocumento.Visible = False
        '
        'TipoPrimoDocumento
        '
        Me.TipoPrimoDocumento.BackColor = System.Drawing.Color.White
        Me.TipoPrimoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoPrimoDocumento.Location = New System.Drawing.Point(272, 51)
        Me.TipoPrimoDocumento.Name = "TipoPrimoDocumento"
        Me.TipoPrimoDocumento.Size = New System.Drawing.Size(50, 23)
        Me.TipoPrimoDocumento.TabIndex = 12
        Me.TipoPrimoDocumento.TabStop = False
        Me.TipoPrimoDocumento.Visible = False
        '
        'GruppoNumerazionePrimoDocumento
        '
        Me.GruppoNumerazionePrimoDocumento.BackColor = System.Drawing.Color.White
        Me.GruppoNumerazionePrimoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GruppoNumerazionePrimoDocumento.Location = New System.Drawing.Point(324, 51)
        Me.GruppoNumerazionePrimoDocumento.Name = "GruppoNumerazionePrimoDocumento"
        Me.GruppoNumerazionePrimoDocumento.Size = New System.Drawing.Size(50, 23)
        Me.GruppoNumerazionePrimoDocumento.TabIndex = 13
        Me.GruppoNumerazionePrimoDocumento.TabStop = False
        Me.GruppoNumerazionePrimoDocumento.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox3.Controls.Add(Me.CodicePagamento)
        Me.GroupBox3.Controls.Add(Me.Pagamento)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 137)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(380, 54)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(4, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(370, 18)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Pagamento (vuoto: quello del cliente)"
        '
        'Pagamento
        '
        Me.Pagamento.BackColor = System.Drawing.Color.White
        Me.Pagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagamento.FormattingEnabled = True
        Me.Pagamento.IntegralHeight = False
        Me.Pagamento.Location = New System.Drawing.Point(2, 27)
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.Size = New System.Drawing.Size(374, 23)
        Me.Pagamento.TabIndex = 16
        '
        'CodicePagamento
        '
        Me.CodicePagamento.BackColor = System.Drawing.Color.White
        Me.CodicePagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamento.FormattingEnabled = True
        Me.CodicePagamento.IntegralHeight = False
        Me.CodicePagamento.Location = New System.Drawing.Point(300, 27)
        Me.CodicePagamento.Name = "CodicePagamento"
        Me.CodicePagamento.Size = New System.Drawing.Size(70, 23)
        Me.CodicePagamento.TabIndex = 17
        Me.CodicePagamento.TabStop = False
        Me.CodicePagamento.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.White
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox10.Controls.Add(Me.NonUtilizzarePagamentoCliente)
        Me.GroupBox10.Location = New System.Drawing.Point(4, 192)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(188, 34)
        Me.GroupBox10.TabIndex = 18
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = ""
        '
        'NonUtilizzarePagamentoCliente
        '
        Me.NonUtilizzarePagamentoCliente.AutoSize = True
        Me.NonUtilizzarePagamentoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonUtilizzarePagamentoCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonUtilizzarePagamentoCliente.ForeColor = System.Drawing.Color.DimGray
        Me.NonUtilizzarePagamentoCliente.UseVisualStyleBackColor = True
        Me.NonUtilizzarePagamentoCliente.Location = New System.Drawing.Point(6, 11)
        Me.NonUtilizzarePagamentoCliente.Name = "NonUtilizzarePagamentoCliente"
        Me.NonUtilizzarePagamentoCliente.Size = New System.Drawing.Size(170, 19)
        Me.NonUtilizzarePagamentoCliente.TabIndex = 19
        Me.NonUtilizzarePagamentoCliente.TabStop = False
        Me.NonUtilizzarePagamentoCliente.Text = "Non usare pag. cliente"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.White
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox8.Controls.Add(Me.NonUtilizzareScontoCliente)
        Me.GroupBox8.Location = New System.Drawing.Point(196, 192)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(188, 34)
        Me.GroupBox8.TabIndex = 20
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = ""
        '
        'NonUtilizzareScontoCliente
        '
        Me.NonUtilizzareScontoCliente.AutoSize = True
        Me.NonUtilizzareScontoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonUtilizzareScontoCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonUtilizzareScontoCliente.ForeColor = System.Drawing.Color.DimGray
        Me.NonUtilizzareScontoCliente.UseVisualStyleBackColor = True
        Me.NonUtilizzareScontoCliente.Location = New System.Drawing.Point(6, 11)
        Me.NonUtilizzareScontoCliente.Name = "NonUtilizzareScontoCliente"
        Me.NonUtilizzareScontoCliente.Size = New System.Drawing.Size(170, 19)
        Me.NonUtilizzareScontoCliente.TabIndex = 21
        Me.NonUtilizzareScontoCliente.TabStop = False
        Me.NonUtilizzareScontoCliente.Text = "Non usare sconto cliente"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox2.Controls.Add(Me.InserisciClientiConFatturazioneAutomaticaAttiva)
        Me.GroupBox2.Controls.Add(Me.GrigliaClienti)
        Me.GroupBox2.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox2.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox2.Controls.Add(Me.AggiungiCliente)
        Me.GroupBox2.Controls.Add(Me.ResetCampiAnagrafica)
        Me.GroupBox2.Controls.Add(Me.RagioneSociale)
        Me.GroupBox2.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 227)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(380, 420)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(4, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(370, 18)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Clienti"
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.CodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(2, 27)
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(80, 23)
        Me.CodiceAnagrafica.TabIndex = 24
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.Color.White
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.Location = New System.Drawing.Point(83, 27)
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(236, 23)
        Me.RagioneSociale.TabIndex = 25
        '
        'ResetCampiAnagrafica
        '
        Me.ResetCampiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiAnagrafica.UseVisualStyleBackColor = True
        Me.ResetCampiAnagrafica.Location = New System.Drawing.Point(320, 26)
        Me.ResetCampiAnagrafica.Name = "ResetCampiAnagrafica"
        Me.ResetCampiAnagrafica.Size = New System.Drawing.Size(27, 25)
        Me.ResetCampiAnagrafica.TabIndex = 26
        Me.ResetCampiAnagrafica.TabStop = False
        Me.ResetCampiAnagrafica.Text = "X"
        '
        'AggiungiCliente
        '
        Me.AggiungiCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiungiCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiungiCliente.UseVisualStyleBackColor = True
        Me.AggiungiCliente.Location = New System.Drawing.Point(348, 26)
        Me.AggiungiCliente.Name = "AggiungiCliente"
        Me.AggiungiCliente.Size = New System.Drawing.Size(28, 25)
        Me.AggiungiCliente.TabIndex = 27
        Me.AggiungiCliente.TabStop = False
        Me.AggiungiCliente.Text = "»"
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.IndiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.IntegralHeight = False
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(200, 27)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.IndiceAnagrafica.TabIndex = 28
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PulsantePerImmagine.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(250, 27)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(30, 23)
        Me.PulsantePerImmagine.TabIndex = 29
        Me.PulsantePerImmagine.TabStop = False
        Me.PulsantePerImmagine.Text = ""
        Me.PulsantePerImmagine.Visible = False
        '
        'GrigliaClienti
        '
        Me.GrigliaClienti.AllowUserToAddRows = False
        Me.GrigliaClienti.AllowUserToDeleteRows = False
        Me.GrigliaClienti.AllowUserToResizeRows = False
        Me.GrigliaClienti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaClienti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaClienti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaClienti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaClienti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaClienti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaClienti.MultiSelect = False
        Me.GrigliaClienti.RowHeadersVisible = False
        Me.GrigliaClienti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaClienti.Location = New System.Drawing.Point(2, 53)
        Me.GrigliaClienti.Name = "GrigliaClienti"
        Me.GrigliaClienti.Size = New System.Drawing.Size(374, 330)
        Me.GrigliaClienti.TabIndex = 30
        Me.GrigliaClienti.TabStop = False
        '
        'InserisciClientiConFatturazioneAutomaticaAttiva
        '
        Me.InserisciClientiConFatturazioneAutomaticaAttiva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InserisciClientiConFatturazioneAutomaticaAttiva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciClientiConFatturazioneAutomaticaAttiva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciClientiConFatturazioneAutomaticaAttiva.UseVisualStyleBackColor = True
        Me.InserisciClientiConFatturazioneAutomaticaAttiva.Location = New System.Drawing.Point(2, 387)
        Me.InserisciClientiConFatturazioneAutomaticaAttiva.Name = "InserisciClientiConFatturazioneAutomaticaAttiva"
        Me.InserisciClientiConFatturazioneAutomaticaAttiva.Size = New System.Drawing.Size(374, 29)
        Me.InserisciClientiConFatturazioneAutomaticaAttiva.TabIndex = 31
        Me.InserisciClientiConFatturazioneAutomaticaAttiva.TabStop = False
        Me.InserisciClientiConFatturazioneAutomaticaAttiva.Text = "Inserisci clienti con ""Creazione Multipla Doc."" attiva"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.White
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox4.Controls.Add(Me.LabelFattureDaCreare)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 648)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(380, 34)
        Me.GroupBox4.TabIndex = 32
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = ""
        '
        'LabelFattureDaCreare
        '
        Me.LabelFattureDaCreare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFattureDaCreare.ForeColor = System.Drawing.Color.DimGray
        Me.LabelFattureDaCreare.Location = New System.Drawing.Point(4, 11)
        Me.LabelFattureDaCreare.Name = "LabelFattureDaCreare"
        Me.LabelFattureDaCreare.Size = New System.Drawing.Size(370, 18)
        Me.LabelFattureDaCreare.TabIndex = 33
        Me.LabelFattureDaCreare.Text = "Documenti da creare: 0"
        '
        'GroupBoxMagazzino
        '
        Me.GroupBoxMagazzino.BackColor = System.Drawing.Color.White
        Me.GroupBoxMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMagazzino.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBoxMagazzino.Controls.Add(Me.VisualizzaMagazziniInRighe)
        Me.GroupBoxMagazzino.Controls.Add(Me.CodiceMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.Magazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.LabelMagazzino)
        Me.GroupBoxMagazzino.Location = New System.Drawing.Point(388, 58)
        Me.GroupBoxMagazzino.Name = "GroupBoxMagazzino"
        Me.GroupBoxMagazzino.Size = New System.Drawing.Size(250, 78)
        Me.GroupBoxMagazzino.TabIndex = 34
        Me.GroupBoxMagazzino.TabStop = False
        Me.GroupBoxMagazzino.Text = ""
        '
        'LabelMagazzino
        '
        Me.LabelMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMagazzino.ForeColor = System.Drawing.Color.Gray
        Me.LabelMagazzino.Location = New System.Drawing.Point(4, 9)
        Me.LabelMagazzino.Name = "LabelMagazzino"
        Me.LabelMagazzino.Size = New System.Drawing.Size(240, 18)
        Me.LabelMagazzino.TabIndex = 35
        Me.LabelMagazzino.Text = "Magazzino"
        '
        'Magazzino
        '
        Me.Magazzino.BackColor = System.Drawing.Color.White
        Me.Magazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Magazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Magazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Magazzino.FormattingEnabled = True
        Me.Magazzino.IntegralHeight = False
        Me.Magazzino.Location = New System.Drawing.Point(2, 27)
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.Size = New System.Drawing.Size(246, 23)
        Me.Magazzino.TabIndex = 36
        '
        'CodiceMagazzino
        '
        Me.CodiceMagazzino.BackColor = System.Drawing.Color.White
        Me.CodiceMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino.FormattingEnabled = True
        Me.CodiceMagazzino.IntegralHeight = False
        Me.CodiceMagazzino.Location = New System.Drawing.Point(180, 27)
        Me.CodiceMagazzino.Name = "CodiceMagazzino"
        Me.CodiceMagazzino.Size = New System.Drawing.Size(60, 23)
        Me.CodiceMagazzino.TabIndex = 37
        Me.CodiceMagazzino.TabStop = False
        Me.CodiceMagazzino.Visible = False
        '
        'VisualizzaMagazziniInRighe
        '
        Me.VisualizzaMagazziniInRighe.AutoSize = True
        Me.VisualizzaMagazziniInRighe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaMagazziniInRighe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaMagazziniInRighe.ForeColor = System.Drawing.Color.DimGray
        Me.VisualizzaMagazziniInRighe.UseVisualStyleBackColor = True
        Me.VisualizzaMagazziniInRighe.Location = New System.Drawing.Point(4, 54)
        Me.VisualizzaMagazziniInRighe.Name = "VisualizzaMagazziniInRighe"
        Me.VisualizzaMagazziniInRighe.Size = New System.Drawing.Size(200, 19)
        Me.VisualizzaMagazziniInRighe.TabIndex = 38
        Me.VisualizzaMagazziniInRighe.TabStop = False
        Me.VisualizzaMagazziniInRighe.Text = "Visualizza magazzini in righe"
        '
        'GroupBox28
        '
        Me.GroupBox28.BackColor = System.Drawing.Color.White
        Me.GroupBox28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox28.Controls.Add(Me.Listino)
        Me.GroupBox28.Controls.Add(Me.Label3)
        Me.GroupBox28.Location = New System.Drawing.Point(642, 58)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(200, 78)
        Me.GroupBox28.TabIndex = 39
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = ""
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(4, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(190, 18)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Listino in uso"
        '
        'Listino
        '
        Me.Listino.BackColor = System.Drawing.Color.White
        Me.Listino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Listino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Listino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Listino.FormattingEnabled = True
        Me.Listino.IntegralHeight = False
        Me.Listino.Items.AddRange(New Object() {"Acquisto", "Vendita 1", "Vendita 2", "Vendita 3", "Vendita 4", "Vendita 5"})
        Me.Listino.Location = New System.Drawing.Point(2, 27)
        Me.Listino.Name = "Listino"
        Me.Listino.Size = New System.Drawing.Size(196, 23)
        Me.Listino.TabIndex = 41
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.White
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox7.Controls.Add(Me.IvaInclusa)
        Me.GroupBox7.Controls.Add(Me.ComboPrezziIvaInclusa)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Location = New System.Drawing.Point(846, 58)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(200, 78)
        Me.GroupBox7.TabIndex = 42
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = ""
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(4, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(190, 18)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Tipo prezzi"
        '
        'ComboPrezziIvaInclusa
        '
        Me.ComboPrezziIvaInclusa.BackColor = System.Drawing.Color.White
        Me.ComboPrezziIvaInclusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboPrezziIvaInclusa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPrezziIvaInclusa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboPrezziIvaInclusa.FormattingEnabled = True
        Me.ComboPrezziIvaInclusa.IntegralHeight = False
        Me.ComboPrezziIvaInclusa.Items.AddRange(New Object() {"Imponibile €", "Iva Inclusa €"})
        Me.ComboPrezziIvaInclusa.Location = New System.Drawing.Point(2, 27)
        Me.ComboPrezziIvaInclusa.Name = "ComboPrezziIvaInclusa"
        Me.ComboPrezziIvaInclusa.Size = New System.Drawing.Size(196, 23)
        Me.ComboPrezziIvaInclusa.TabIndex = 44
        '
        'IvaInclusa
        '
        Me.IvaInclusa.AutoSize = True
        Me.IvaInclusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IvaInclusa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaInclusa.ForeColor = System.Drawing.Color.DimGray
        Me.IvaInclusa.UseVisualStyleBackColor = True
        Me.IvaInclusa.Location = New System.Drawing.Point(4, 54)
        Me.IvaInclusa.Name = "IvaInclusa"
        Me.IvaInclusa.Size = New System.Drawing.Size(120, 19)
        Me.IvaInclusa.TabIndex = 45
        Me.IvaInclusa.TabStop = False
        Me.IvaInclusa.Text = "Iva inclusa"
        Me.IvaInclusa.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.BackColor = System.Drawing.Color.White
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox6.Controls.Add(Me.ApriMagazzino)
        Me.GroupBox6.Location = New System.Drawing.Point(1050, 58)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(210, 78)
        Me.GroupBox6.TabIndex = 46
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = ""
        '
        'ApriMagazzino
        '
        Me.ApriMagazzino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApriMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriMagazzino.UseVisualStyleBackColor = True
        Me.ApriMagazzino.Location = New System.Drawing.Point(2, 12)
        Me.ApriMagazzino.Name = "ApriMagazzino"
        Me.ApriMagazzino.Size = New System.Drawing.Size(206, 62)
        Me.ApriMagazzino.TabIndex = 47
        Me.ApriMagazzino.TabStop = False
        Me.ApriMagazzino.Text = "Apri Elenco Articoli"
        '
        'GroupBoxInterventoRiparazioneEffettuata
        '
        Me.GroupBoxInterventoRiparazioneEffettuata.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxInterventoRiparazioneEffettuata.BackColor = System.Drawing.Color.White
        Me.GroupBoxInterventoRiparazioneEffettuata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxInterventoRiparazioneEffettuata.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBoxInterventoRiparazioneEffettuata.Controls.Add(Me.RigheCreazioneMultiplaDocumenti)
        Me.GroupBoxInterventoRiparazioneEffettuata.Controls.Add(Me.LabelInterventoRiparazioneEffettuata)
        Me.GroupBoxInterventoRiparazioneEffettuata.Location = New System.Drawing.Point(388, 137)
        Me.GroupBoxInterventoRiparazioneEffettuata.Name = "GroupBoxInterventoRiparazioneEffettuata"
        Me.GroupBoxInterventoRiparazioneEffettuata.Size = New System.Drawing.Size(872, 468)
        Me.GroupBoxInterventoRiparazioneEffettuata.TabIndex = 48
        Me.GroupBoxInterventoRiparazioneEffettuata.TabStop = False
        Me.GroupBoxInterventoRiparazioneEffettuata.Text = ""
        '
        'LabelInterventoRiparazioneEffettuata
        '
        Me.LabelInterventoRiparazioneEffettuata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInterventoRiparazioneEffettuata.ForeColor = System.Drawing.Color.Gray
        Me.LabelInterventoRiparazioneEffettuata.Location = New System.Drawing.Point(4, 9)
        Me.LabelInterventoRiparazioneEffettuata.Name = "LabelInterventoRiparazioneEffettuata"
        Me.LabelInterventoRiparazioneEffettuata.Size = New System.Drawing.Size(400, 18)
        Me.LabelInterventoRiparazioneEffettuata.TabIndex = 49
        Me.LabelInterventoRiparazioneEffettuata.Text = "Righe dei documenti (F4: elenco articoli)"
        '
        'RigheCreazioneMultiplaDocumenti
        '
        Me.RigheCreazioneMultiplaDocumenti.AllowUserToResizeRows = False
        Me.RigheCreazioneMultiplaDocumenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RigheCreazioneMultiplaDocumenti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.RigheCreazioneMultiplaDocumenti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RigheCreazioneMultiplaDocumenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.RigheCreazioneMultiplaDocumenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.RigheCreazioneMultiplaDocumenti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.RigheCreazioneMultiplaDocumenti.MultiSelect = False
        Me.RigheCreazioneMultiplaDocumenti.RowHeadersVisible = False
        Me.RigheCreazioneMultiplaDocumenti.Location = New System.Drawing.Point(2, 30)
        Me.RigheCreazioneMultiplaDocumenti.Name = "RigheCreazioneMultiplaDocumenti"
        Me.RigheCreazioneMultiplaDocumenti.Size = New System.Drawing.Size(868, 434)
        Me.RigheCreazioneMultiplaDocumenti.TabIndex = 50
        Me.RigheCreazioneMultiplaDocumenti.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox5.Controls.Add(Me.InfoArticoloNonDisponibile)
        Me.GroupBox5.Location = New System.Drawing.Point(388, 606)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(480, 76)
        Me.GroupBox5.TabIndex = 51
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = ""
        '
        'InfoArticoloNonDisponibile
        '
        Me.InfoArticoloNonDisponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoArticoloNonDisponibile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InfoArticoloNonDisponibile.Location = New System.Drawing.Point(4, 14)
        Me.InfoArticoloNonDisponibile.Name = "InfoArticoloNonDisponibile"
        Me.InfoArticoloNonDisponibile.Size = New System.Drawing.Size(470, 18)
        Me.InfoArticoloNonDisponibile.TabIndex = 52
        Me.InfoArticoloNonDisponibile.Text = "Attenzione, articolo non disponibile in magazzino!"
        Me.InfoArticoloNonDisponibile.Visible = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.BackColor = System.Drawing.Color.White
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox9.Controls.Add(Me.TotaleDocumento)
        Me.GroupBox9.Controls.Add(Me.Label99)
        Me.GroupBox9.Controls.Add(Me.TotaleIva)
        Me.GroupBox9.Controls.Add(Me.Label69)
        Me.GroupBox9.Controls.Add(Me.TotaleImponibile)
        Me.GroupBox9.Controls.Add(Me.Label68)
        Me.GroupBox9.Location = New System.Drawing.Point(872, 606)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(388, 76)
        Me.GroupBox9.TabIndex = 53
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = ""
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Gray
        Me.Label68.Location = New System.Drawing.Point(4, 12)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(120, 18)
        Me.Label68.TabIndex = 54
        Me.Label68.Text = "Imponibile"
        '
        'TotaleImponibile
        '
        Me.TotaleImponibile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleImponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleImponibile.ReadOnly = True
        Me.TotaleImponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TotaleImponibile.Location = New System.Drawing.Point(4, 32)
        Me.TotaleImponibile.Name = "TotaleImponibile"
        Me.TotaleImponibile.Size = New System.Drawing.Size(124, 23)
        Me.TotaleImponibile.TabIndex = 55
        Me.TotaleImponibile.TabStop = False
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Gray
        Me.Label69.Location = New System.Drawing.Point(132, 12)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(120, 18)
        Me.Label69.TabIndex = 56
        Me.Label69.Text = "Iva"
        '
        'TotaleIva
        '
        Me.TotaleIva.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleIva.ReadOnly = True
        Me.TotaleIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TotaleIva.Location = New System.Drawing.Point(132, 32)
        Me.TotaleIva.Name = "TotaleIva"
        Me.TotaleIva.Size = New System.Drawing.Size(124, 23)
        Me.TotaleIva.TabIndex = 57
        Me.TotaleIva.TabStop = False
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Gray
        Me.Label99.Location = New System.Drawing.Point(260, 12)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(120, 18)
        Me.Label99.TabIndex = 58
        Me.Label99.Text = "Totale"
        '
        'TotaleDocumento
        '
        Me.TotaleDocumento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleDocumento.ReadOnly = True
        Me.TotaleDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TotaleDocumento.Location = New System.Drawing.Point(260, 32)
        Me.TotaleDocumento.Name = "TotaleDocumento"
        Me.TotaleDocumento.Size = New System.Drawing.Size(124, 23)
        Me.TotaleDocumento.TabIndex = 59
        Me.TotaleDocumento.TabStop = False
        '
        'GroupBoxArticoli
        '
        Me.GroupBoxArticoli.BackColor = System.Drawing.Color.White
        Me.GroupBoxArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxArticoli.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBoxColori)
        Me.GroupBoxArticoli.Controls.Add(Me.Combo5)
        Me.GroupBoxArticoli.Controls.Add(Me.Combo4)
        Me.GroupBoxArticoli.Controls.Add(Me.CodiceArticolo)
        Me.GroupBoxArticoli.Controls.Add(Me.GrigliaArticoli)
        Me.GroupBoxArticoli.Controls.Add(Me.LabelCampo4)
        Me.GroupBoxArticoli.Controls.Add(Me.LabelCampo3)
        Me.GroupBoxArticoli.Controls.Add(Me.LabelCampo2)
        Me.GroupBoxArticoli.Controls.Add(Me.LabelCampo1)
        Me.GroupBoxArticoli.Controls.Add(Me.Campo4)
        Me.GroupBoxArticoli.Controls.Add(Me.Campo3)
        Me.GroupBoxArticoli.Controls.Add(Me.Campo2)
        Me.GroupBoxArticoli.Controls.Add(Me.Campo1)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox14)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox29)
        Me.GroupBoxArticoli.Controls.Add(Me.NascondiPrezzoDiAcquisto)
        Me.GroupBoxArticoli.Controls.Add(Me.CercaInQualunqueParte)
        Me.GroupBoxArticoli.Controls.Add(Me.CercaIniziali)
        Me.GroupBoxArticoli.Controls.Add(Me.DescrizioneRic)
        Me.GroupBoxArticoli.Controls.Add(Me.CodiceRic)
        Me.GroupBoxArticoli.Location = New System.Drawing.Point(388, 137)
        Me.GroupBoxArticoli.Name = "GroupBoxArticoli"
        Me.GroupBoxArticoli.Size = New System.Drawing.Size(872, 217)
        Me.GroupBoxArticoli.TabIndex = 60
        Me.GroupBoxArticoli.TabStop = False
        Me.GroupBoxArticoli.Text = ""
        Me.GroupBoxArticoli.Visible = False
        '
        'CodiceRic
        '
        Me.CodiceRic.BackColor = System.Drawing.Color.White
        Me.CodiceRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceRic.Multiline = True
        Me.CodiceRic.Location = New System.Drawing.Point(6, 12)
        Me.CodiceRic.Name = "CodiceRic"
        Me.CodiceRic.Size = New System.Drawing.Size(140, 23)
        Me.CodiceRic.TabIndex = 61
        '
        'DescrizioneRic
        '
        Me.DescrizioneRic.BackColor = System.Drawing.Color.White
        Me.DescrizioneRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneRic.Multiline = True
        Me.DescrizioneRic.Location = New System.Drawing.Point(148, 12)
        Me.DescrizioneRic.Name = "DescrizioneRic"
        Me.DescrizioneRic.Size = New System.Drawing.Size(230, 23)
        Me.DescrizioneRic.TabIndex = 62
        '
        'CercaIniziali
        '
        Me.CercaIniziali.AutoSize = True
        Me.CercaIniziali.Checked = True
        Me.CercaIniziali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaIniziali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaIniziali.ForeColor = System.Drawing.Color.DimGray
        Me.CercaIniziali.UseVisualStyleBackColor = True
        Me.CercaIniziali.Location = New System.Drawing.Point(384, 14)
        Me.CercaIniziali.Name = "CercaIniziali"
        Me.CercaIniziali.Size = New System.Drawing.Size(66, 19)
        Me.CercaIniziali.TabIndex = 63
        Me.CercaIniziali.TabStop = True
        Me.CercaIniziali.Text = "Iniziali"
        '
        'CercaInQualunqueParte
        '
        Me.CercaInQualunqueParte.AutoSize = True
        Me.CercaInQualunqueParte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaInQualunqueParte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaInQualunqueParte.ForeColor = System.Drawing.Color.DimGray
        Me.CercaInQualunqueParte.UseVisualStyleBackColor = True
        Me.CercaInQualunqueParte.Location = New System.Drawing.Point(452, 14)
        Me.CercaInQualunqueParte.Name = "CercaInQualunqueParte"
        Me.CercaInQualunqueParte.Size = New System.Drawing.Size(98, 19)
        Me.CercaInQualunqueParte.TabIndex = 64
        Me.CercaInQualunqueParte.Text = "In ogni parte"
        '
        'NascondiPrezzoDiAcquisto
        '
        Me.NascondiPrezzoDiAcquisto.AutoSize = True
        Me.NascondiPrezzoDiAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NascondiPrezzoDiAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NascondiPrezzoDiAcquisto.ForeColor = System.Drawing.Color.DimGray
        Me.NascondiPrezzoDiAcquisto.UseVisualStyleBackColor = True
        Me.NascondiPrezzoDiAcquisto.Location = New System.Drawing.Point(556, 14)
        Me.NascondiPrezzoDiAcquisto.Name = "NascondiPrezzoDiAcquisto"
        Me.NascondiPrezzoDiAcquisto.Size = New System.Drawing.Size(150, 19)
        Me.NascondiPrezzoDiAcquisto.TabIndex = 65
        Me.NascondiPrezzoDiAcquisto.TabStop = False
        Me.NascondiPrezzoDiAcquisto.Text = "Nascondi acquisto"
        '
        'GroupBox29
        '
        Me.GroupBox29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox29.BackColor = System.Drawing.Color.White
        Me.GroupBox29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox29.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox29.Controls.Add(Me.QtaInserimentoArticoloInGriglia)
        Me.GroupBox29.Location = New System.Drawing.Point(648, 1)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(100, 35)
        Me.GroupBox29.TabIndex = 66
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = ""
        '
        'QtaInserimentoArticoloInGriglia
        '
        Me.QtaInserimentoArticoloInGriglia.BackColor = System.Drawing.Color.White
        Me.QtaInserimentoArticoloInGriglia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QtaInserimentoArticoloInGriglia.Multiline = True
        Me.QtaInserimentoArticoloInGriglia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.QtaInserimentoArticoloInGriglia.Location = New System.Drawing.Point(38, 10)
        Me.QtaInserimentoArticoloInGriglia.Name = "QtaInserimentoArticoloInGriglia"
        Me.QtaInserimentoArticoloInGriglia.Size = New System.Drawing.Size(58, 23)
        Me.QtaInserimentoArticoloInGriglia.TabIndex = 67
        Me.QtaInserimentoArticoloInGriglia.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.BackColor = System.Drawing.Color.White
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox14.Controls.Add(Me.AggiungiArticolo)
        Me.GroupBox14.Controls.Add(Me.InserisciArticolo)
        Me.GroupBox14.Location = New System.Drawing.Point(752, 1)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(114, 35)
        Me.GroupBox14.TabIndex = 68
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = ""
        '
        'InserisciArticolo
        '
        Me.InserisciArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciArticolo.UseVisualStyleBackColor = True
        Me.InserisciArticolo.Location = New System.Drawing.Point(2, 9)
        Me.InserisciArticolo.Name = "InserisciArticolo"
        Me.InserisciArticolo.Size = New System.Drawing.Size(55, 23)
        Me.InserisciArticolo.TabIndex = 69
        Me.InserisciArticolo.TabStop = False
        Me.InserisciArticolo.Text = "Inserisci"
        '
        'AggiungiArticolo
        '
        Me.AggiungiArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiungiArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiungiArticolo.UseVisualStyleBackColor = True
        Me.AggiungiArticolo.Location = New System.Drawing.Point(58, 9)
        Me.AggiungiArticolo.Name = "AggiungiArticolo"
        Me.AggiungiArticolo.Size = New System.Drawing.Size(54, 23)
        Me.AggiungiArticolo.TabIndex = 70
        Me.AggiungiArticolo.TabStop = False
        Me.AggiungiArticolo.Text = "Aggiungi"
        '
        'Campo1
        '
        Me.Campo1.BackColor = System.Drawing.Color.White
        Me.Campo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo1.FormattingEnabled = True
        Me.Campo1.IntegralHeight = False
        Me.Campo1.Location = New System.Drawing.Point(6, 40)
        Me.Campo1.Name = "Campo1"
        Me.Campo1.Size = New System.Drawing.Size(210, 23)
        Me.Campo1.TabIndex = 71
        '
        'Campo2
        '
        Me.Campo2.BackColor = System.Drawing.Color.White
        Me.Campo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo2.FormattingEnabled = True
        Me.Campo2.IntegralHeight = False
        Me.Campo2.Location = New System.Drawing.Point(220, 40)
        Me.Campo2.Name = "Campo2"
        Me.Campo2.Size = New System.Drawing.Size(210, 23)
        Me.Campo2.TabIndex = 72
        '
        'Campo3
        '
        Me.Campo3.BackColor = System.Drawing.Color.White
        Me.Campo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo3.FormattingEnabled = True
        Me.Campo3.IntegralHeight = False
        Me.Campo3.Location = New System.Drawing.Point(434, 40)
        Me.Campo3.Name = "Campo3"
        Me.Campo3.Size = New System.Drawing.Size(210, 23)
        Me.Campo3.TabIndex = 73
        '
        'Campo4
        '
        Me.Campo4.BackColor = System.Drawing.Color.White
        Me.Campo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo4.FormattingEnabled = True
        Me.Campo4.IntegralHeight = False
        Me.Campo4.Location = New System.Drawing.Point(648, 40)
        Me.Campo4.Name = "Campo4"
        Me.Campo4.Size = New System.Drawing.Size(210, 23)
        Me.Campo4.TabIndex = 74
        '
        'LabelCampo1
        '
        Me.LabelCampo1.BackColor = System.Drawing.Color.White
        Me.LabelCampo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelCampo1.Location = New System.Drawing.Point(8, 43)
        Me.LabelCampo1.Name = "LabelCampo1"
        Me.LabelCampo1.Size = New System.Drawing.Size(180, 18)
        Me.LabelCampo1.TabIndex = 75
        Me.LabelCampo1.Text = "Campo 1 ..."
        '
        'LabelCampo2
        '
        Me.LabelCampo2.BackColor = System.Drawing.Color.White
        Me.LabelCampo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelCampo2.Location = New System.Drawing.Point(222, 43)
        Me.LabelCampo2.Name = "LabelCampo2"
        Me.LabelCampo2.Size = New System.Drawing.Size(180, 18)
        Me.LabelCampo2.TabIndex = 76
        Me.LabelCampo2.Text = "Campo 2 ..."
        '
        'LabelCampo3
        '
        Me.LabelCampo3.BackColor = System.Drawing.Color.White
        Me.LabelCampo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelCampo3.Location = New System.Drawing.Point(436, 43)
        Me.LabelCampo3.Name = "LabelCampo3"
        Me.LabelCampo3.Size = New System.Drawing.Size(180, 18)
        Me.LabelCampo3.TabIndex = 77
        Me.LabelCampo3.Text = "Campo 3 ..."
        '
        'LabelCampo4
        '
        Me.LabelCampo4.BackColor = System.Drawing.Color.White
        Me.LabelCampo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelCampo4.Location = New System.Drawing.Point(650, 43)
        Me.LabelCampo4.Name = "LabelCampo4"
        Me.LabelCampo4.Size = New System.Drawing.Size(180, 18)
        Me.LabelCampo4.TabIndex = 78
        Me.LabelCampo4.Text = "Campo 4 ..."
        '
        'GrigliaArticoli
        '
        Me.GrigliaArticoli.AllowUserToAddRows = False
        Me.GrigliaArticoli.AllowUserToDeleteRows = False
        Me.GrigliaArticoli.AllowUserToResizeRows = False
        Me.GrigliaArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaArticoli.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaArticoli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaArticoli.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaArticoli.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaArticoli.MultiSelect = False
        Me.GrigliaArticoli.ReadOnly = True
        Me.GrigliaArticoli.RowHeadersVisible = False
        Me.GrigliaArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaArticoli.Location = New System.Drawing.Point(6, 66)
        Me.GrigliaArticoli.Name = "GrigliaArticoli"
        Me.GrigliaArticoli.Size = New System.Drawing.Size(860, 145)
        Me.GrigliaArticoli.TabIndex = 79
        Me.GrigliaArticoli.TabStop = False
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.BackColor = System.Drawing.Color.White
        Me.CodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceArticolo.Location = New System.Drawing.Point(600, 100)
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.Size = New System.Drawing.Size(100, 23)
        Me.CodiceArticolo.TabIndex = 80
        Me.CodiceArticolo.TabStop = False
        Me.CodiceArticolo.Visible = False
        '
        'Combo4
        '
        Me.Combo4.BackColor = System.Drawing.Color.White
        Me.Combo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo4.FormattingEnabled = True
        Me.Combo4.IntegralHeight = False
        Me.Combo4.Location = New System.Drawing.Point(700, 100)
        Me.Combo4.Name = "Combo4"
        Me.Combo4.Size = New System.Drawing.Size(60, 23)
        Me.Combo4.TabIndex = 81
        Me.Combo4.TabStop = False
        Me.Combo4.Visible = False
        '
        'Combo5
        '
        Me.Combo5.BackColor = System.Drawing.Color.White
        Me.Combo5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo5.FormattingEnabled = True
        Me.Combo5.IntegralHeight = False
        Me.Combo5.Location = New System.Drawing.Point(760, 100)
        Me.Combo5.Name = "Combo5"
        Me.Combo5.Size = New System.Drawing.Size(60, 23)
        Me.Combo5.TabIndex = 82
        Me.Combo5.TabStop = False
        Me.Combo5.Visible = False
        '
        'GroupBoxColori
        '
        Me.GroupBoxColori.BackColor = System.Drawing.Color.White
        Me.GroupBoxColori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxColori.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBoxColori.Controls.Add(Me.ColoreIva)
        Me.GroupBoxColori.Controls.Add(Me.ColoreInfo)
        Me.GroupBoxColori.Controls.Add(Me.ColorePagatoParzialmente)
        Me.GroupBoxColori.Controls.Add(Me.ColoreRossoRitenuta)
        Me.GroupBoxColori.Controls.Add(Me.ColorePIvaErrata)
        Me.GroupBoxColori.Controls.Add(Me.ColoreSelezioneSezione)
        Me.GroupBoxColori.Controls.Add(Me.ColoreSoldi)
        Me.GroupBoxColori.Location = New System.Drawing.Point(600, 130)
        Me.GroupBoxColori.Name = "GroupBoxColori"
        Me.GroupBoxColori.Size = New System.Drawing.Size(150, 40)
        Me.GroupBoxColori.TabIndex = 83
        Me.GroupBoxColori.TabStop = False
        Me.GroupBoxColori.Text = "Colori"
        Me.GroupBoxColori.Visible = False
        '
        'ColoreSoldi
        '
        Me.ColoreSoldi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ColoreSoldi.Location = New System.Drawing.Point(6, 16)
        Me.ColoreSoldi.Name = "ColoreSoldi"
        Me.ColoreSoldi.Size = New System.Drawing.Size(18, 18)
        Me.ColoreSoldi.TabIndex = 84
        '
        'ColoreSelezioneSezione
        '
        Me.ColoreSelezioneSezione.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ColoreSelezioneSezione.Location = New System.Drawing.Point(25, 16)
        Me.ColoreSelezioneSezione.Name = "ColoreSelezioneSezione"
        Me.ColoreSelezioneSezione.Size = New System.Drawing.Size(18, 18)
        Me.ColoreSelezioneSezione.TabIndex = 85
        '
        'ColorePIvaErrata
        '
        Me.ColorePIvaErrata.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.ColorePIvaErrata.Location = New System.Drawing.Point(44, 16)
        Me.ColorePIvaErrata.Name = "ColorePIvaErrata"
        Me.ColorePIvaErrata.Size = New System.Drawing.Size(18, 18)
        Me.ColorePIvaErrata.TabIndex = 86
        '
        'ColoreRossoRitenuta
        '
        Me.ColoreRossoRitenuta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ColoreRossoRitenuta.Location = New System.Drawing.Point(63, 16)
        Me.ColoreRossoRitenuta.Name = "ColoreRossoRitenuta"
        Me.ColoreRossoRitenuta.Size = New System.Drawing.Size(18, 18)
        Me.ColoreRossoRitenuta.TabIndex = 87
        '
        'ColorePagatoParzialmente
        '
        Me.ColorePagatoParzialmente.BackColor = System.Drawing.Color.DarkOrange
        Me.ColorePagatoParzialmente.Location = New System.Drawing.Point(82, 16)
        Me.ColorePagatoParzialmente.Name = "ColorePagatoParzialmente"
        Me.ColorePagatoParzialmente.Size = New System.Drawing.Size(18, 18)
        Me.ColorePagatoParzialmente.TabIndex = 88
        '
        'ColoreInfo
        '
        Me.ColoreInfo.BackColor = System.Drawing.SystemColors.Info
        Me.ColoreInfo.Location = New System.Drawing.Point(101, 16)
        Me.ColoreInfo.Name = "ColoreInfo"
        Me.ColoreInfo.Size = New System.Drawing.Size(18, 18)
        Me.ColoreInfo.TabIndex = 89
        '
        'ColoreIva
        '
        Me.ColoreIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ColoreIva.Location = New System.Drawing.Point(120, 16)
        Me.ColoreIva.Name = "ColoreIva"
        Me.ColoreIva.Size = New System.Drawing.Size(18, 18)
        Me.ColoreIva.TabIndex = 90
        '
        'TimerColonnaDescrizione
        '
        Me.TimerColonnaDescrizione.Interval = 10
        '
        'TimerColonnaQta
        '
        Me.TimerColonnaQta.Interval = 10
        '
        'TimerArticoloNonDisponibile
        '
        Me.TimerArticoloNonDisponibile.Interval = 3000
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'F_CreazioneMultiplaDocumenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.GroupBoxArticoli)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBoxMagazzino)
        Me.Controls.Add(Me.GroupBox28)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBoxInterventoRiparazioneEffettuata)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox9)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip2
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_CreazioneMultiplaDocumenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Creazione Multipla Documenti"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBoxMagazzino.ResumeLayout(False)
        Me.GroupBoxMagazzino.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBoxInterventoRiparazioneEffettuata.ResumeLayout(False)
        Me.GroupBoxInterventoRiparazioneEffettuata.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBoxArticoli.ResumeLayout(False)
        Me.GroupBoxArticoli.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBoxColori.ResumeLayout(False)
        Me.GroupBoxColori.PerformLayout()
        CType(Me.GrigliaClienti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigheCreazioneMultiplaDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
