Partial Class F_TabellaDocumenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_TabellaDocumenti))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImpostaDocumentiDefault = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.InformazioniNature = New System.Windows.Forms.PictureBox()
        Me.Attivo = New System.Windows.Forms.CheckBox()
        Me.TipoDocumentoFatturaElettronica = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.RegistroIva = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.FormatoStampa = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ImpegnaMagazzino = New System.Windows.Forms.CheckBox()
        Me.Tipologia = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Codice = New System.Windows.Forms.ComboBox()
        Me.ModelloDocumento = New System.Windows.Forms.ComboBox()
        Me.Serie = New System.Windows.Forms.ComboBox()
        Me.Documento = New System.Windows.Forms.ComboBox()
        Me.Gruppo = New System.Windows.Forms.ComboBox()
        Me.IndiceSelezione = New System.Windows.Forms.TextBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.Destinazione = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GestibileDaAPP = New System.Windows.Forms.CheckBox()
        Me.Agente = New System.Windows.Forms.CheckBox()
        Me.VenditaAlBanco = New System.Windows.Forms.CheckBox()
        Me.GestioneEvaso = New System.Windows.Forms.CheckBox()
        Me.DocumentoDaTerzi = New System.Windows.Forms.CheckBox()
        Me.DatiAccompagnatori = New System.Windows.Forms.CheckBox()
        Me.EsportazioneXML = New System.Windows.Forms.CheckBox()
        Me.Lotti = New System.Windows.Forms.CheckBox()
        Me.Seriali = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.AggiornaVendita5 = New System.Windows.Forms.CheckBox()
        Me.AggiornaVendita4 = New System.Windows.Forms.CheckBox()
        Me.AggiornaVendita3 = New System.Windows.Forms.CheckBox()
        Me.AggiornaVendita2 = New System.Windows.Forms.CheckBox()
        Me.AggiornaVendita1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.AggiornaAcquisto = New System.Windows.Forms.CheckBox()
        Me.PercentualeRicaricoVendita5 = New System.Windows.Forms.TextBox()
        Me.PercentualeRicaricoVendita4 = New System.Windows.Forms.TextBox()
        Me.PercentualeRicaricoVendita3 = New System.Windows.Forms.TextBox()
        Me.PercentualeRicaricoVendita2 = New System.Windows.Forms.TextBox()
        Me.PercentualeRicaricoVendita1 = New System.Windows.Forms.TextBox()
        Me.PercentualeRicaricoAcquisto = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PrezzoRicaricoVendita5 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PrezzoRicaricoVendita4 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PrezzoRicaricoVendita3 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PrezzoRicaricoVendita2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PrezzoRicaricoVendita1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PrezzoRicaricoAcquisto = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.DocumentoACliente = New System.Windows.Forms.CheckBox()
        Me.DocumentoAFornitore = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.InserisciCodiceArticoloFornitore = New System.Windows.Forms.CheckBox()
        Me.ScaricaMagazzino = New System.Windows.Forms.CheckBox()
        Me.CaricaMagazzino = New System.Windows.Forms.CheckBox()
        Me.OrdinaAFornitoreMagazzino = New System.Windows.Forms.CheckBox()
        Me.OrdinaDaClienteMagazzino = New System.Windows.Forms.CheckBox()
        Me.CreaAutomaticamenteLotto = New System.Windows.Forms.CheckBox()
        Me.CreaAutomaticamenteAnagraficaArticolo = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CreaCredito = New System.Windows.Forms.CheckBox()
        Me.CreaDebito = New System.Windows.Forms.CheckBox()
        Me.GroupBoxTipologiaTotali = New System.Windows.Forms.GroupBox()
        Me.SezioneTotaliInStampa = New System.Windows.Forms.ComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.AbilitaFirmaFineDocumento = New System.Windows.Forms.CheckBox()
        Me.DicituraFirmaFineDocumento = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Annotazioni = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.AbilitaMessaggioFineDocumento = New System.Windows.Forms.CheckBox()
        Me.MessaggioFineDocumento = New System.Windows.Forms.TextBox()
        Me.SalvaParametri = New System.Windows.Forms.Button()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Inserisci = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaTipoDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoDocumento = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox4.SuspendLayout()
        CType(Me.InformazioniNature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxTipologiaTotali.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImpostaDocumentiDefault
        '
        Me.ImpostaDocumentiDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImpostaDocumentiDefault.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImpostaDocumentiDefault.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImpostaDocumentiDefault.Location = New System.Drawing.Point(1078, 6)
        Me.ImpostaDocumentiDefault.Name = "ImpostaDocumentiDefault"
        Me.ImpostaDocumentiDefault.Size = New System.Drawing.Size(168, 25)
        Me.ImpostaDocumentiDefault.TabIndex = 175
        Me.ImpostaDocumentiDefault.TabStop = False
        Me.ImpostaDocumentiDefault.Text = "Imposta documenti standard"
        Me.ImpostaDocumentiDefault.UseVisualStyleBackColor = True
        Me.ImpostaDocumentiDefault.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.InformazioniNature)
        Me.GroupBox4.Controls.Add(Me.Attivo)
        Me.GroupBox4.Controls.Add(Me.TipoDocumentoFatturaElettronica)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.RegistroIva)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.FormatoStampa)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.ImpegnaMagazzino)
        Me.GroupBox4.Controls.Add(Me.Tipologia)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Codice)
        Me.GroupBox4.Controls.Add(Me.ModelloDocumento)
        Me.GroupBox4.Controls.Add(Me.Serie)
        Me.GroupBox4.Controls.Add(Me.Documento)
        Me.GroupBox4.Controls.Add(Me.Gruppo)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(349, 188)
        Me.GroupBox4.TabIndex = 170
        Me.GroupBox4.TabStop = False
        '
        'InformazioniNature
        '
        Me.InformazioniNature.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InformazioniNature.Image = CType(resources.GetObject("InformazioniNature.Image"), System.Drawing.Image)
        Me.InformazioniNature.Location = New System.Drawing.Point(327, 164)
        Me.InformazioniNature.Name = "InformazioniNature"
        Me.InformazioniNature.Size = New System.Drawing.Size(16, 16)
        Me.InformazioniNature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InformazioniNature.TabIndex = 278
        Me.InformazioniNature.TabStop = False
        '
        'Attivo
        '
        Me.Attivo.AutoSize = True
        Me.Attivo.BackColor = System.Drawing.Color.White
        Me.Attivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Attivo.Checked = True
        Me.Attivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Attivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Attivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Attivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Attivo.Location = New System.Drawing.Point(285, 14)
        Me.Attivo.Name = "Attivo"
        Me.Attivo.Size = New System.Drawing.Size(59, 19)
        Me.Attivo.TabIndex = 3
        Me.Attivo.TabStop = False
        Me.Attivo.Text = "Attivo"
        Me.Attivo.UseCompatibleTextRendering = True
        Me.Attivo.UseVisualStyleBackColor = False
        '
        'TipoDocumentoFatturaElettronica
        '
        Me.TipoDocumentoFatturaElettronica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoDocumentoFatturaElettronica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoDocumentoFatturaElettronica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoFatturaElettronica.FormattingEnabled = True
        Me.TipoDocumentoFatturaElettronica.Items.AddRange(New Object() {"", "TD01 - Fattura", "TD04 - Nota di credito", "TD05 - Nota di debito", "TD06 - Parcella", "TD07 - Fattura semplificata", "TD08 - Nota di credito semplificata", "TD16 - Integrazione fattura reverse charge interno", "TD17 - Integrazione/autofattura per acquisto servizi dall'estero", "TD18 - Integrazione per acquisto di beni intracomunitari", "TD19 - Integrazione/autofattura per acquisto di beni ex art.17 c.2 DPR 633/72", "TD20 - Autofattura (denuncia)", "TD21 - Autofattura (splafonamento)", "TD22 - Estrazione beni da Deposito IVA", "TD23 - Estrazione beni da Deposito IVA con versamento dell’IVA", "TD24 - Fattura differita art. 21, c.4, lett. a)", "TD25 - Fattura differita art. 21, c.4, terzo periodo lett. b)", "TD26 - Cessione beni ammortizzabili e passaggi interni (ex art.36 DPR 633/7" & _
                "2)", "TD27 - Fattura autoconsumo o cessioni gratuite senza rivalsa"})
        Me.TipoDocumentoFatturaElettronica.Location = New System.Drawing.Point(109, 160)
        Me.TipoDocumentoFatturaElettronica.Name = "TipoDocumentoFatturaElettronica"
        Me.TipoDocumentoFatturaElettronica.Size = New System.Drawing.Size(215, 23)
        Me.TipoDocumentoFatturaElettronica.TabIndex = 277
        Me.TipoDocumentoFatturaElettronica.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(30, 113)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(77, 15)
        Me.Label29.TabIndex = 276
        Me.Label29.Text = "Registro Iva:"
        '
        'RegistroIva
        '
        Me.RegistroIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RegistroIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RegistroIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistroIva.FormattingEnabled = True
        Me.RegistroIva.Items.AddRange(New Object() {"", "Vendite +", "Vendite -", "Acquisti +", "Acquisti -", "Corrispettivi (Vendite) +", "Corrispettivi (Vendite) -"})
        Me.RegistroIva.Location = New System.Drawing.Point(109, 110)
        Me.RegistroIva.Name = "RegistroIva"
        Me.RegistroIva.Size = New System.Drawing.Size(235, 23)
        Me.RegistroIva.TabIndex = 275
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(4, 138)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(103, 15)
        Me.Label28.TabIndex = 274
        Me.Label28.Text = "Formato stampa:"
        '
        'FormatoStampa
        '
        Me.FormatoStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FormatoStampa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FormatoStampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatoStampa.FormattingEnabled = True
        Me.FormatoStampa.Items.AddRange(New Object() {"A4 - Completo", "A5 - Semplificato doppio", "A5 - Semplificato"})
        Me.FormatoStampa.Location = New System.Drawing.Point(109, 135)
        Me.FormatoStampa.Name = "FormatoStampa"
        Me.FormatoStampa.Size = New System.Drawing.Size(235, 23)
        Me.FormatoStampa.TabIndex = 273
        Me.FormatoStampa.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(3, 163)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(104, 15)
        Me.Label23.TabIndex = 272
        Me.Label23.Text = "Tipo (Fatt. Elettr.):"
        '
        'ImpegnaMagazzino
        '
        Me.ImpegnaMagazzino.AutoSize = True
        Me.ImpegnaMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImpegnaMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImpegnaMagazzino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ImpegnaMagazzino.Location = New System.Drawing.Point(10, 10)
        Me.ImpegnaMagazzino.Name = "ImpegnaMagazzino"
        Me.ImpegnaMagazzino.Size = New System.Drawing.Size(75, 19)
        Me.ImpegnaMagazzino.TabIndex = 192
        Me.ImpegnaMagazzino.TabStop = False
        Me.ImpegnaMagazzino.Text = "Impegna"
        Me.ImpegnaMagazzino.UseVisualStyleBackColor = True
        Me.ImpegnaMagazzino.Visible = False
        '
        'Tipologia
        '
        Me.Tipologia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tipologia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tipologia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tipologia.FormattingEnabled = True
        Me.Tipologia.Items.AddRange(New Object() {"", "Fattura", "Ricevuta Fiscale", "Autofattura", "D.D.T.", "Preventivo", "Ordine", "Fattura Conto Terzi", "Integrazione"})
        Me.Tipologia.Location = New System.Drawing.Point(109, 85)
        Me.Tipologia.Name = "Tipologia"
        Me.Tipologia.Size = New System.Drawing.Size(125, 23)
        Me.Tipologia.TabIndex = 202
        Me.Tipologia.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(20, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(87, 15)
        Me.Label21.TabIndex = 271
        Me.Label21.Text = "Tipo / Modello:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(18, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 15)
        Me.Label3.TabIndex = 269
        Me.Label3.Text = "Serie / Numer.:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 15)
        Me.Label2.TabIndex = 268
        Me.Label2.Text = "Documento:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(58, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 267
        Me.Label1.Text = "Codice:"
        '
        'Codice
        '
        Me.Codice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Codice.FormattingEnabled = True
        Me.Codice.Location = New System.Drawing.Point(109, 12)
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(88, 23)
        Me.Codice.TabIndex = 0
        '
        'ModelloDocumento
        '
        Me.ModelloDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ModelloDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ModelloDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModelloDocumento.FormattingEnabled = True
        Me.ModelloDocumento.Items.AddRange(New Object() {"Standard", "Semplificato"})
        Me.ModelloDocumento.Location = New System.Drawing.Point(236, 85)
        Me.ModelloDocumento.Name = "ModelloDocumento"
        Me.ModelloDocumento.Size = New System.Drawing.Size(108, 23)
        Me.ModelloDocumento.TabIndex = 150
        '
        'Serie
        '
        Me.Serie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Serie.FormattingEnabled = True
        Me.Serie.Location = New System.Drawing.Point(109, 60)
        Me.Serie.Name = "Serie"
        Me.Serie.Size = New System.Drawing.Size(86, 23)
        Me.Serie.TabIndex = 2
        '
        'Documento
        '
        Me.Documento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Documento.FormattingEnabled = True
        Me.Documento.Location = New System.Drawing.Point(109, 36)
        Me.Documento.Name = "Documento"
        Me.Documento.Size = New System.Drawing.Size(235, 23)
        Me.Documento.TabIndex = 1
        '
        'Gruppo
        '
        Me.Gruppo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Gruppo.FormattingEnabled = True
        Me.Gruppo.Location = New System.Drawing.Point(197, 60)
        Me.Gruppo.Name = "Gruppo"
        Me.Gruppo.Size = New System.Drawing.Size(147, 23)
        Me.Gruppo.TabIndex = 3
        '
        'IndiceSelezione
        '
        Me.IndiceSelezione.BackColor = System.Drawing.SystemColors.Info
        Me.IndiceSelezione.Location = New System.Drawing.Point(131, 88)
        Me.IndiceSelezione.Name = "IndiceSelezione"
        Me.IndiceSelezione.Size = New System.Drawing.Size(39, 21)
        Me.IndiceSelezione.TabIndex = 15
        Me.IndiceSelezione.Visible = False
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
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 9)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(473, 625)
        Me.Griglia.TabIndex = 1
        Me.Griglia.TabStop = False
        '
        'Destinazione
        '
        Me.Destinazione.AutoSize = True
        Me.Destinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Destinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Destinazione.Location = New System.Drawing.Point(1032, 144)
        Me.Destinazione.Name = "Destinazione"
        Me.Destinazione.Size = New System.Drawing.Size(98, 19)
        Me.Destinazione.TabIndex = 201
        Me.Destinazione.TabStop = False
        Me.Destinazione.Text = "Destinazione"
        Me.Destinazione.UseVisualStyleBackColor = True
        Me.Destinazione.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.GestibileDaAPP)
        Me.GroupBox10.Controls.Add(Me.Agente)
        Me.GroupBox10.Controls.Add(Me.VenditaAlBanco)
        Me.GroupBox10.Controls.Add(Me.GestioneEvaso)
        Me.GroupBox10.Controls.Add(Me.DocumentoDaTerzi)
        Me.GroupBox10.Controls.Add(Me.DatiAccompagnatori)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(4, 428)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(526, 52)
        Me.GroupBox10.TabIndex = 210
        Me.GroupBox10.TabStop = False
        '
        'GestibileDaAPP
        '
        Me.GestibileDaAPP.AutoSize = True
        Me.GestibileDaAPP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GestibileDaAPP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GestibileDaAPP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GestibileDaAPP.Location = New System.Drawing.Point(388, 30)
        Me.GestibileDaAPP.Name = "GestibileDaAPP"
        Me.GestibileDaAPP.Size = New System.Drawing.Size(119, 19)
        Me.GestibileDaAPP.TabIndex = 323
        Me.GestibileDaAPP.TabStop = False
        Me.GestibileDaAPP.Text = "Gestibile da APP"
        Me.GestibileDaAPP.UseVisualStyleBackColor = True
        '
        'Agente
        '
        Me.Agente.AutoSize = True
        Me.Agente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Agente.Enabled = False
        Me.Agente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Agente.Location = New System.Drawing.Point(388, 12)
        Me.Agente.Name = "Agente"
        Me.Agente.Size = New System.Drawing.Size(64, 19)
        Me.Agente.TabIndex = 204
        Me.Agente.TabStop = False
        Me.Agente.Text = "Agente"
        Me.Agente.UseVisualStyleBackColor = True
        '
        'VenditaAlBanco
        '
        Me.VenditaAlBanco.AutoSize = True
        Me.VenditaAlBanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VenditaAlBanco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VenditaAlBanco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VenditaAlBanco.Location = New System.Drawing.Point(193, 30)
        Me.VenditaAlBanco.Name = "VenditaAlBanco"
        Me.VenditaAlBanco.Size = New System.Drawing.Size(117, 19)
        Me.VenditaAlBanco.TabIndex = 203
        Me.VenditaAlBanco.TabStop = False
        Me.VenditaAlBanco.Text = "Vendita al Banco"
        Me.VenditaAlBanco.UseVisualStyleBackColor = True
        '
        'GestioneEvaso
        '
        Me.GestioneEvaso.AutoSize = True
        Me.GestioneEvaso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GestioneEvaso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GestioneEvaso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GestioneEvaso.Location = New System.Drawing.Point(8, 30)
        Me.GestioneEvaso.Name = "GestioneEvaso"
        Me.GestioneEvaso.Size = New System.Drawing.Size(121, 19)
        Me.GestioneEvaso.TabIndex = 201
        Me.GestioneEvaso.TabStop = False
        Me.GestioneEvaso.Text = "Gestione ""Evaso"""
        Me.GestioneEvaso.UseVisualStyleBackColor = True
        '
        'DocumentoDaTerzi
        '
        Me.DocumentoDaTerzi.AutoSize = True
        Me.DocumentoDaTerzi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocumentoDaTerzi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentoDaTerzi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DocumentoDaTerzi.Location = New System.Drawing.Point(8, 12)
        Me.DocumentoDaTerzi.Name = "DocumentoDaTerzi"
        Me.DocumentoDaTerzi.Size = New System.Drawing.Size(135, 19)
        Me.DocumentoDaTerzi.TabIndex = 199
        Me.DocumentoDaTerzi.TabStop = False
        Me.DocumentoDaTerzi.Text = "Documento da Terzi"
        Me.DocumentoDaTerzi.UseVisualStyleBackColor = True
        '
        'DatiAccompagnatori
        '
        Me.DatiAccompagnatori.AutoSize = True
        Me.DatiAccompagnatori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DatiAccompagnatori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatiAccompagnatori.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DatiAccompagnatori.Location = New System.Drawing.Point(193, 12)
        Me.DatiAccompagnatori.Name = "DatiAccompagnatori"
        Me.DatiAccompagnatori.Size = New System.Drawing.Size(139, 19)
        Me.DatiAccompagnatori.TabIndex = 200
        Me.DatiAccompagnatori.TabStop = False
        Me.DatiAccompagnatori.Text = "Dati Accompagnatori"
        Me.DatiAccompagnatori.UseVisualStyleBackColor = True
        '
        'EsportazioneXML
        '
        Me.EsportazioneXML.AutoSize = True
        Me.EsportazioneXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EsportazioneXML.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportazioneXML.ForeColor = System.Drawing.Color.DimGray
        Me.EsportazioneXML.Location = New System.Drawing.Point(6, 30)
        Me.EsportazioneXML.Name = "EsportazioneXML"
        Me.EsportazioneXML.Size = New System.Drawing.Size(160, 19)
        Me.EsportazioneXML.TabIndex = 206
        Me.EsportazioneXML.TabStop = False
        Me.EsportazioneXML.Text = "Fatturazione Elettronica"
        Me.EsportazioneXML.UseVisualStyleBackColor = True
        '
        'Lotti
        '
        Me.Lotti.AutoSize = True
        Me.Lotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lotti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lotti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Lotti.Location = New System.Drawing.Point(124, 49)
        Me.Lotti.Name = "Lotti"
        Me.Lotti.Size = New System.Drawing.Size(49, 19)
        Me.Lotti.TabIndex = 207
        Me.Lotti.TabStop = False
        Me.Lotti.Text = "Lotti"
        Me.Lotti.UseVisualStyleBackColor = True
        '
        'Seriali
        '
        Me.Seriali.AutoSize = True
        Me.Seriali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Seriali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Seriali.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Seriali.Location = New System.Drawing.Point(9, 49)
        Me.Seriali.Name = "Seriali"
        Me.Seriali.Size = New System.Drawing.Size(61, 19)
        Me.Seriali.TabIndex = 205
        Me.Seriali.TabStop = False
        Me.Seriali.Text = "Seriali"
        Me.Seriali.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.Label25)
        Me.GroupBox9.Controls.Add(Me.AggiornaVendita5)
        Me.GroupBox9.Controls.Add(Me.AggiornaVendita4)
        Me.GroupBox9.Controls.Add(Me.AggiornaVendita3)
        Me.GroupBox9.Controls.Add(Me.AggiornaVendita2)
        Me.GroupBox9.Controls.Add(Me.AggiornaVendita1)
        Me.GroupBox9.Controls.Add(Me.Label10)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Controls.Add(Me.Label12)
        Me.GroupBox9.Controls.Add(Me.Label13)
        Me.GroupBox9.Controls.Add(Me.Label14)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.Label22)
        Me.GroupBox9.Controls.Add(Me.Label20)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.AggiornaAcquisto)
        Me.GroupBox9.Controls.Add(Me.PercentualeRicaricoVendita5)
        Me.GroupBox9.Controls.Add(Me.PercentualeRicaricoVendita4)
        Me.GroupBox9.Controls.Add(Me.PercentualeRicaricoVendita3)
        Me.GroupBox9.Controls.Add(Me.PercentualeRicaricoVendita2)
        Me.GroupBox9.Controls.Add(Me.PercentualeRicaricoVendita1)
        Me.GroupBox9.Controls.Add(Me.PercentualeRicaricoAcquisto)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Controls.Add(Me.PrezzoRicaricoVendita5)
        Me.GroupBox9.Controls.Add(Me.Label7)
        Me.GroupBox9.Controls.Add(Me.PrezzoRicaricoVendita4)
        Me.GroupBox9.Controls.Add(Me.Label6)
        Me.GroupBox9.Controls.Add(Me.PrezzoRicaricoVendita3)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.PrezzoRicaricoVendita2)
        Me.GroupBox9.Controls.Add(Me.Label8)
        Me.GroupBox9.Controls.Add(Me.PrezzoRicaricoVendita1)
        Me.GroupBox9.Controls.Add(Me.Label9)
        Me.GroupBox9.Controls.Add(Me.PrezzoRicaricoAcquisto)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(276, 240)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(254, 190)
        Me.GroupBox9.TabIndex = 209
        Me.GroupBox9.TabStop = False
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Gray
        Me.Label27.Location = New System.Drawing.Point(8, 158)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(239, 28)
        Me.Label27.TabIndex = 204
        Me.Label27.Text = "(listini da aggiornare ed eventuale percentuale o prezzo di ricarico)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(155, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(67, 15)
        Me.Label26.TabIndex = 82
        Me.Label26.Text = "Prezzo Ric."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(96, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 15)
        Me.Label25.TabIndex = 81
        Me.Label25.Text = "% Ric."
        '
        'AggiornaVendita5
        '
        Me.AggiornaVendita5.AutoSize = True
        Me.AggiornaVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaVendita5.Location = New System.Drawing.Point(75, 139)
        Me.AggiornaVendita5.Name = "AggiornaVendita5"
        Me.AggiornaVendita5.Size = New System.Drawing.Size(15, 14)
        Me.AggiornaVendita5.TabIndex = 78
        Me.AggiornaVendita5.TabStop = False
        Me.AggiornaVendita5.UseVisualStyleBackColor = True
        '
        'AggiornaVendita4
        '
        Me.AggiornaVendita4.AutoSize = True
        Me.AggiornaVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaVendita4.Location = New System.Drawing.Point(75, 117)
        Me.AggiornaVendita4.Name = "AggiornaVendita4"
        Me.AggiornaVendita4.Size = New System.Drawing.Size(15, 14)
        Me.AggiornaVendita4.TabIndex = 77
        Me.AggiornaVendita4.TabStop = False
        Me.AggiornaVendita4.UseVisualStyleBackColor = True
        '
        'AggiornaVendita3
        '
        Me.AggiornaVendita3.AutoSize = True
        Me.AggiornaVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaVendita3.Location = New System.Drawing.Point(75, 95)
        Me.AggiornaVendita3.Name = "AggiornaVendita3"
        Me.AggiornaVendita3.Size = New System.Drawing.Size(15, 14)
        Me.AggiornaVendita3.TabIndex = 76
        Me.AggiornaVendita3.TabStop = False
        Me.AggiornaVendita3.UseVisualStyleBackColor = True
        '
        'AggiornaVendita2
        '
        Me.AggiornaVendita2.AutoSize = True
        Me.AggiornaVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaVendita2.Location = New System.Drawing.Point(75, 73)
        Me.AggiornaVendita2.Name = "AggiornaVendita2"
        Me.AggiornaVendita2.Size = New System.Drawing.Size(15, 14)
        Me.AggiornaVendita2.TabIndex = 75
        Me.AggiornaVendita2.TabStop = False
        Me.AggiornaVendita2.UseVisualStyleBackColor = True
        '
        'AggiornaVendita1
        '
        Me.AggiornaVendita1.AutoSize = True
        Me.AggiornaVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaVendita1.Location = New System.Drawing.Point(75, 51)
        Me.AggiornaVendita1.Name = "AggiornaVendita1"
        Me.AggiornaVendita1.Size = New System.Drawing.Size(15, 14)
        Me.AggiornaVendita1.TabIndex = 74
        Me.AggiornaVendita1.TabStop = False
        Me.AggiornaVendita1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(235, 138)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "€"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(235, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(14, 15)
        Me.Label11.TabIndex = 72
        Me.Label11.Text = "€"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(235, 94)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 15)
        Me.Label12.TabIndex = 71
        Me.Label12.Text = "€"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(235, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(14, 15)
        Me.Label13.TabIndex = 70
        Me.Label13.Text = "€"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(235, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(14, 15)
        Me.Label14.TabIndex = 69
        Me.Label14.Text = "€"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(235, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 15)
        Me.Label18.TabIndex = 68
        Me.Label18.Text = "€"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(133, 138)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(16, 15)
        Me.Label22.TabIndex = 67
        Me.Label22.Text = "%"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(133, 116)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 15)
        Me.Label20.TabIndex = 66
        Me.Label20.Text = "%"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(133, 94)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 15)
        Me.Label19.TabIndex = 65
        Me.Label19.Text = "%"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(133, 72)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 15)
        Me.Label17.TabIndex = 64
        Me.Label17.Text = "%"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(133, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 15)
        Me.Label16.TabIndex = 63
        Me.Label16.Text = "%"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(133, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 15)
        Me.Label15.TabIndex = 62
        Me.Label15.Text = "%"
        '
        'AggiornaAcquisto
        '
        Me.AggiornaAcquisto.AutoSize = True
        Me.AggiornaAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaAcquisto.Location = New System.Drawing.Point(75, 29)
        Me.AggiornaAcquisto.Name = "AggiornaAcquisto"
        Me.AggiornaAcquisto.Size = New System.Drawing.Size(15, 14)
        Me.AggiornaAcquisto.TabIndex = 61
        Me.AggiornaAcquisto.TabStop = False
        Me.AggiornaAcquisto.UseVisualStyleBackColor = True
        '
        'PercentualeRicaricoVendita5
        '
        Me.PercentualeRicaricoVendita5.BackColor = System.Drawing.Color.White
        Me.PercentualeRicaricoVendita5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeRicaricoVendita5.Location = New System.Drawing.Point(98, 135)
        Me.PercentualeRicaricoVendita5.Name = "PercentualeRicaricoVendita5"
        Me.PercentualeRicaricoVendita5.Size = New System.Drawing.Size(35, 21)
        Me.PercentualeRicaricoVendita5.TabIndex = 10
        Me.PercentualeRicaricoVendita5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PercentualeRicaricoVendita4
        '
        Me.PercentualeRicaricoVendita4.BackColor = System.Drawing.Color.White
        Me.PercentualeRicaricoVendita4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeRicaricoVendita4.Location = New System.Drawing.Point(98, 113)
        Me.PercentualeRicaricoVendita4.Name = "PercentualeRicaricoVendita4"
        Me.PercentualeRicaricoVendita4.Size = New System.Drawing.Size(35, 21)
        Me.PercentualeRicaricoVendita4.TabIndex = 8
        Me.PercentualeRicaricoVendita4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PercentualeRicaricoVendita3
        '
        Me.PercentualeRicaricoVendita3.BackColor = System.Drawing.Color.White
        Me.PercentualeRicaricoVendita3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeRicaricoVendita3.Location = New System.Drawing.Point(98, 91)
        Me.PercentualeRicaricoVendita3.Name = "PercentualeRicaricoVendita3"
        Me.PercentualeRicaricoVendita3.Size = New System.Drawing.Size(35, 21)
        Me.PercentualeRicaricoVendita3.TabIndex = 6
        Me.PercentualeRicaricoVendita3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PercentualeRicaricoVendita2
        '
        Me.PercentualeRicaricoVendita2.BackColor = System.Drawing.Color.White
        Me.PercentualeRicaricoVendita2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeRicaricoVendita2.Location = New System.Drawing.Point(98, 69)
        Me.PercentualeRicaricoVendita2.Name = "PercentualeRicaricoVendita2"
        Me.PercentualeRicaricoVendita2.Size = New System.Drawing.Size(35, 21)
        Me.PercentualeRicaricoVendita2.TabIndex = 4
        Me.PercentualeRicaricoVendita2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PercentualeRicaricoVendita1
        '
        Me.PercentualeRicaricoVendita1.BackColor = System.Drawing.Color.White
        Me.PercentualeRicaricoVendita1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeRicaricoVendita1.Location = New System.Drawing.Point(98, 47)
        Me.PercentualeRicaricoVendita1.Name = "PercentualeRicaricoVendita1"
        Me.PercentualeRicaricoVendita1.Size = New System.Drawing.Size(35, 21)
        Me.PercentualeRicaricoVendita1.TabIndex = 2
        Me.PercentualeRicaricoVendita1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PercentualeRicaricoAcquisto
        '
        Me.PercentualeRicaricoAcquisto.BackColor = System.Drawing.Color.White
        Me.PercentualeRicaricoAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeRicaricoAcquisto.Location = New System.Drawing.Point(98, 25)
        Me.PercentualeRicaricoAcquisto.Name = "PercentualeRicaricoAcquisto"
        Me.PercentualeRicaricoAcquisto.Size = New System.Drawing.Size(35, 21)
        Me.PercentualeRicaricoAcquisto.TabIndex = 0
        Me.PercentualeRicaricoAcquisto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(8, 138)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(62, 15)
        Me.Label24.TabIndex = 60
        Me.Label24.Text = "Vendita 5:"
        '
        'PrezzoRicaricoVendita5
        '
        Me.PrezzoRicaricoVendita5.BackColor = System.Drawing.Color.White
        Me.PrezzoRicaricoVendita5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoRicaricoVendita5.Location = New System.Drawing.Point(154, 135)
        Me.PrezzoRicaricoVendita5.Name = "PrezzoRicaricoVendita5"
        Me.PrezzoRicaricoVendita5.Size = New System.Drawing.Size(80, 21)
        Me.PrezzoRicaricoVendita5.TabIndex = 11
        Me.PrezzoRicaricoVendita5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(8, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 15)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Vendita 4:"
        '
        'PrezzoRicaricoVendita4
        '
        Me.PrezzoRicaricoVendita4.BackColor = System.Drawing.Color.White
        Me.PrezzoRicaricoVendita4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoRicaricoVendita4.Location = New System.Drawing.Point(154, 113)
        Me.PrezzoRicaricoVendita4.Name = "PrezzoRicaricoVendita4"
        Me.PrezzoRicaricoVendita4.Size = New System.Drawing.Size(80, 21)
        Me.PrezzoRicaricoVendita4.TabIndex = 9
        Me.PrezzoRicaricoVendita4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(8, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 15)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Vendita 3:"
        '
        'PrezzoRicaricoVendita3
        '
        Me.PrezzoRicaricoVendita3.BackColor = System.Drawing.Color.White
        Me.PrezzoRicaricoVendita3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoRicaricoVendita3.Location = New System.Drawing.Point(154, 91)
        Me.PrezzoRicaricoVendita3.Name = "PrezzoRicaricoVendita3"
        Me.PrezzoRicaricoVendita3.Size = New System.Drawing.Size(80, 21)
        Me.PrezzoRicaricoVendita3.TabIndex = 7
        Me.PrezzoRicaricoVendita3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(8, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 15)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Vendita 2:"
        '
        'PrezzoRicaricoVendita2
        '
        Me.PrezzoRicaricoVendita2.BackColor = System.Drawing.Color.White
        Me.PrezzoRicaricoVendita2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoRicaricoVendita2.Location = New System.Drawing.Point(154, 69)
        Me.PrezzoRicaricoVendita2.Name = "PrezzoRicaricoVendita2"
        Me.PrezzoRicaricoVendita2.Size = New System.Drawing.Size(80, 21)
        Me.PrezzoRicaricoVendita2.TabIndex = 5
        Me.PrezzoRicaricoVendita2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 15)
        Me.Label8.TabIndex = 41
        Me.Label8.Text = "Vendita 1:"
        '
        'PrezzoRicaricoVendita1
        '
        Me.PrezzoRicaricoVendita1.BackColor = System.Drawing.Color.White
        Me.PrezzoRicaricoVendita1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoRicaricoVendita1.Location = New System.Drawing.Point(154, 47)
        Me.PrezzoRicaricoVendita1.Name = "PrezzoRicaricoVendita1"
        Me.PrezzoRicaricoVendita1.Size = New System.Drawing.Size(80, 21)
        Me.PrezzoRicaricoVendita1.TabIndex = 3
        Me.PrezzoRicaricoVendita1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(10, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 15)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Acquisto:"
        '
        'PrezzoRicaricoAcquisto
        '
        Me.PrezzoRicaricoAcquisto.BackColor = System.Drawing.Color.White
        Me.PrezzoRicaricoAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoRicaricoAcquisto.Location = New System.Drawing.Point(154, 25)
        Me.PrezzoRicaricoAcquisto.Name = "PrezzoRicaricoAcquisto"
        Me.PrezzoRicaricoAcquisto.Size = New System.Drawing.Size(80, 21)
        Me.PrezzoRicaricoAcquisto.TabIndex = 1
        Me.PrezzoRicaricoAcquisto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.DocumentoACliente)
        Me.GroupBox7.Controls.Add(Me.DocumentoAFornitore)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(4, 240)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(109, 54)
        Me.GroupBox7.TabIndex = 207
        Me.GroupBox7.TabStop = False
        '
        'DocumentoACliente
        '
        Me.DocumentoACliente.AutoSize = True
        Me.DocumentoACliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocumentoACliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentoACliente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DocumentoACliente.Location = New System.Drawing.Point(9, 13)
        Me.DocumentoACliente.Name = "DocumentoACliente"
        Me.DocumentoACliente.Size = New System.Drawing.Size(61, 19)
        Me.DocumentoACliente.TabIndex = 187
        Me.DocumentoACliente.TabStop = False
        Me.DocumentoACliente.Text = "Clienti"
        Me.DocumentoACliente.UseVisualStyleBackColor = True
        '
        'DocumentoAFornitore
        '
        Me.DocumentoAFornitore.AutoSize = True
        Me.DocumentoAFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocumentoAFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentoAFornitore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DocumentoAFornitore.Location = New System.Drawing.Point(9, 31)
        Me.DocumentoAFornitore.Name = "DocumentoAFornitore"
        Me.DocumentoAFornitore.Size = New System.Drawing.Size(71, 19)
        Me.DocumentoAFornitore.TabIndex = 189
        Me.DocumentoAFornitore.TabStop = False
        Me.DocumentoAFornitore.Text = "Fornitori"
        Me.DocumentoAFornitore.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.InserisciCodiceArticoloFornitore)
        Me.GroupBox2.Controls.Add(Me.Lotti)
        Me.GroupBox2.Controls.Add(Me.Seriali)
        Me.GroupBox2.Controls.Add(Me.ScaricaMagazzino)
        Me.GroupBox2.Controls.Add(Me.CaricaMagazzino)
        Me.GroupBox2.Controls.Add(Me.OrdinaAFornitoreMagazzino)
        Me.GroupBox2.Controls.Add(Me.OrdinaDaClienteMagazzino)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 292)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(266, 88)
        Me.GroupBox2.TabIndex = 198
        Me.GroupBox2.TabStop = False
        '
        'InserisciCodiceArticoloFornitore
        '
        Me.InserisciCodiceArticoloFornitore.AutoSize = True
        Me.InserisciCodiceArticoloFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciCodiceArticoloFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciCodiceArticoloFornitore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InserisciCodiceArticoloFornitore.Location = New System.Drawing.Point(9, 67)
        Me.InserisciCodiceArticoloFornitore.Name = "InserisciCodiceArticoloFornitore"
        Me.InserisciCodiceArticoloFornitore.Size = New System.Drawing.Size(203, 19)
        Me.InserisciCodiceArticoloFornitore.TabIndex = 208
        Me.InserisciCodiceArticoloFornitore.TabStop = False
        Me.InserisciCodiceArticoloFornitore.Text = "Inserisci codice articolo fornitore"
        Me.InserisciCodiceArticoloFornitore.UseVisualStyleBackColor = True
        '
        'ScaricaMagazzino
        '
        Me.ScaricaMagazzino.AutoSize = True
        Me.ScaricaMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScaricaMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScaricaMagazzino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ScaricaMagazzino.Location = New System.Drawing.Point(9, 13)
        Me.ScaricaMagazzino.Name = "ScaricaMagazzino"
        Me.ScaricaMagazzino.Size = New System.Drawing.Size(67, 19)
        Me.ScaricaMagazzino.TabIndex = 190
        Me.ScaricaMagazzino.TabStop = False
        Me.ScaricaMagazzino.Text = "Scarica"
        Me.ScaricaMagazzino.UseVisualStyleBackColor = True
        '
        'CaricaMagazzino
        '
        Me.CaricaMagazzino.AutoSize = True
        Me.CaricaMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CaricaMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaricaMagazzino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CaricaMagazzino.Location = New System.Drawing.Point(9, 31)
        Me.CaricaMagazzino.Name = "CaricaMagazzino"
        Me.CaricaMagazzino.Size = New System.Drawing.Size(62, 19)
        Me.CaricaMagazzino.TabIndex = 191
        Me.CaricaMagazzino.TabStop = False
        Me.CaricaMagazzino.Text = "Carica"
        Me.CaricaMagazzino.UseVisualStyleBackColor = True
        '
        'OrdinaAFornitoreMagazzino
        '
        Me.OrdinaAFornitoreMagazzino.AutoSize = True
        Me.OrdinaAFornitoreMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdinaAFornitoreMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinaAFornitoreMagazzino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OrdinaAFornitoreMagazzino.Location = New System.Drawing.Point(124, 31)
        Me.OrdinaAFornitoreMagazzino.Name = "OrdinaAFornitoreMagazzino"
        Me.OrdinaAFornitoreMagazzino.Size = New System.Drawing.Size(135, 19)
        Me.OrdinaAFornitoreMagazzino.TabIndex = 194
        Me.OrdinaAFornitoreMagazzino.TabStop = False
        Me.OrdinaAFornitoreMagazzino.Text = "Ordinato a Fornitore"
        Me.OrdinaAFornitoreMagazzino.UseVisualStyleBackColor = True
        '
        'OrdinaDaClienteMagazzino
        '
        Me.OrdinaDaClienteMagazzino.AutoSize = True
        Me.OrdinaDaClienteMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdinaDaClienteMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinaDaClienteMagazzino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OrdinaDaClienteMagazzino.Location = New System.Drawing.Point(124, 13)
        Me.OrdinaDaClienteMagazzino.Name = "OrdinaDaClienteMagazzino"
        Me.OrdinaDaClienteMagazzino.Size = New System.Drawing.Size(132, 19)
        Me.OrdinaDaClienteMagazzino.TabIndex = 193
        Me.OrdinaDaClienteMagazzino.TabStop = False
        Me.OrdinaDaClienteMagazzino.Text = "Ordinato da Cliente"
        Me.OrdinaDaClienteMagazzino.UseVisualStyleBackColor = True
        '
        'CreaAutomaticamenteLotto
        '
        Me.CreaAutomaticamenteLotto.AutoSize = True
        Me.CreaAutomaticamenteLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaAutomaticamenteLotto.Enabled = False
        Me.CreaAutomaticamenteLotto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaAutomaticamenteLotto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CreaAutomaticamenteLotto.Location = New System.Drawing.Point(6, 30)
        Me.CreaAutomaticamenteLotto.Name = "CreaAutomaticamenteLotto"
        Me.CreaAutomaticamenteLotto.Size = New System.Drawing.Size(243, 19)
        Me.CreaAutomaticamenteLotto.TabIndex = 196
        Me.CreaAutomaticamenteLotto.TabStop = False
        Me.CreaAutomaticamenteLotto.Text = "Crea automaticamente lotto in articolo"
        Me.CreaAutomaticamenteLotto.UseVisualStyleBackColor = True
        '
        'CreaAutomaticamenteAnagraficaArticolo
        '
        Me.CreaAutomaticamenteAnagraficaArticolo.AutoSize = True
        Me.CreaAutomaticamenteAnagraficaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaAutomaticamenteAnagraficaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaAutomaticamenteAnagraficaArticolo.ForeColor = System.Drawing.Color.Maroon
        Me.CreaAutomaticamenteAnagraficaArticolo.Location = New System.Drawing.Point(6, 12)
        Me.CreaAutomaticamenteAnagraficaArticolo.Name = "CreaAutomaticamenteAnagraficaArticolo"
        Me.CreaAutomaticamenteAnagraficaArticolo.Size = New System.Drawing.Size(195, 19)
        Me.CreaAutomaticamenteAnagraficaArticolo.TabIndex = 195
        Me.CreaAutomaticamenteAnagraficaArticolo.TabStop = False
        Me.CreaAutomaticamenteAnagraficaArticolo.Text = "Crea automaticamente articolo"
        Me.CreaAutomaticamenteAnagraficaArticolo.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CreaCredito)
        Me.GroupBox1.Controls.Add(Me.CreaDebito)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(119, 240)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(151, 54)
        Me.GroupBox1.TabIndex = 197
        Me.GroupBox1.TabStop = False
        '
        'CreaCredito
        '
        Me.CreaCredito.AutoSize = True
        Me.CreaCredito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaCredito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaCredito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CreaCredito.Location = New System.Drawing.Point(9, 31)
        Me.CreaCredito.Name = "CreaCredito"
        Me.CreaCredito.Size = New System.Drawing.Size(96, 19)
        Me.CreaCredito.TabIndex = 196
        Me.CreaCredito.TabStop = False
        Me.CreaCredito.Text = "Crea Credito"
        Me.CreaCredito.UseVisualStyleBackColor = True
        '
        'CreaDebito
        '
        Me.CreaDebito.AutoSize = True
        Me.CreaDebito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaDebito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaDebito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CreaDebito.Location = New System.Drawing.Point(9, 13)
        Me.CreaDebito.Name = "CreaDebito"
        Me.CreaDebito.Size = New System.Drawing.Size(92, 19)
        Me.CreaDebito.TabIndex = 195
        Me.CreaDebito.TabStop = False
        Me.CreaDebito.Text = "Crea Debito"
        Me.CreaDebito.UseVisualStyleBackColor = True
        '
        'GroupBoxTipologiaTotali
        '
        Me.GroupBoxTipologiaTotali.Controls.Add(Me.SezioneTotaliInStampa)
        Me.GroupBoxTipologiaTotali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTipologiaTotali.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxTipologiaTotali.Location = New System.Drawing.Point(339, 579)
        Me.GroupBoxTipologiaTotali.Name = "GroupBoxTipologiaTotali"
        Me.GroupBoxTipologiaTotali.Size = New System.Drawing.Size(191, 48)
        Me.GroupBoxTipologiaTotali.TabIndex = 212
        Me.GroupBoxTipologiaTotali.TabStop = False
        Me.GroupBoxTipologiaTotali.Text = "Sezione totali in stampa ..."
        '
        'SezioneTotaliInStampa
        '
        Me.SezioneTotaliInStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SezioneTotaliInStampa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SezioneTotaliInStampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SezioneTotaliInStampa.FormattingEnabled = True
        Me.SezioneTotaliInStampa.Items.AddRange(New Object() {"Standard", "Semplificato"})
        Me.SezioneTotaliInStampa.Location = New System.Drawing.Point(6, 18)
        Me.SezioneTotaliInStampa.Name = "SezioneTotaliInStampa"
        Me.SezioneTotaliInStampa.Size = New System.Drawing.Size(178, 23)
        Me.SezioneTotaliInStampa.TabIndex = 202
        Me.SezioneTotaliInStampa.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Controls.Add(Me.AbilitaFirmaFineDocumento)
        Me.GroupBox8.Controls.Add(Me.DicituraFirmaFineDocumento)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(339, 623)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(191, 68)
        Me.GroupBox8.TabIndex = 208
        Me.GroupBox8.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGray
        Me.Label4.Location = New System.Drawing.Point(29, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 14)
        Me.Label4.TabIndex = 203
        Me.Label4.Text = "(es. Firma per Accettazione)"
        '
        'AbilitaFirmaFineDocumento
        '
        Me.AbilitaFirmaFineDocumento.AutoSize = True
        Me.AbilitaFirmaFineDocumento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaFirmaFineDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaFirmaFineDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaFirmaFineDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaFirmaFineDocumento.Location = New System.Drawing.Point(40, 35)
        Me.AbilitaFirmaFineDocumento.Name = "AbilitaFirmaFineDocumento"
        Me.AbilitaFirmaFineDocumento.Size = New System.Drawing.Size(146, 19)
        Me.AbilitaFirmaFineDocumento.TabIndex = 202
        Me.AbilitaFirmaFineDocumento.TabStop = False
        Me.AbilitaFirmaFineDocumento.Text = "Firma fine documento"
        Me.AbilitaFirmaFineDocumento.UseVisualStyleBackColor = True
        '
        'DicituraFirmaFineDocumento
        '
        Me.DicituraFirmaFineDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DicituraFirmaFineDocumento.Location = New System.Drawing.Point(5, 12)
        Me.DicituraFirmaFineDocumento.Name = "DicituraFirmaFineDocumento"
        Me.DicituraFirmaFineDocumento.Size = New System.Drawing.Size(181, 21)
        Me.DicituraFirmaFineDocumento.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Annotazioni)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.DarkGray
        Me.GroupBox5.Location = New System.Drawing.Point(4, 579)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(330, 112)
        Me.GroupBox5.TabIndex = 205
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Annotazioni interne"
        '
        'Annotazioni
        '
        Me.Annotazioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Annotazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Annotazioni.Location = New System.Drawing.Point(6, 17)
        Me.Annotazioni.Multiline = True
        Me.Annotazioni.Name = "Annotazioni"
        Me.Annotazioni.Size = New System.Drawing.Size(318, 89)
        Me.Annotazioni.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.AbilitaMessaggioFineDocumento)
        Me.GroupBox6.Controls.Add(Me.MessaggioFineDocumento)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(4, 478)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(526, 101)
        Me.GroupBox6.TabIndex = 206
        Me.GroupBox6.TabStop = False
        '
        'AbilitaMessaggioFineDocumento
        '
        Me.AbilitaMessaggioFineDocumento.AutoSize = True
        Me.AbilitaMessaggioFineDocumento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaMessaggioFineDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaMessaggioFineDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaMessaggioFineDocumento.Location = New System.Drawing.Point(286, 81)
        Me.AbilitaMessaggioFineDocumento.Name = "AbilitaMessaggioFineDocumento"
        Me.AbilitaMessaggioFineDocumento.Size = New System.Drawing.Size(234, 19)
        Me.AbilitaMessaggioFineDocumento.TabIndex = 201
        Me.AbilitaMessaggioFineDocumento.TabStop = False
        Me.AbilitaMessaggioFineDocumento.Text = "Visualizza messaggio fine documento"
        Me.AbilitaMessaggioFineDocumento.UseVisualStyleBackColor = True
        '
        'MessaggioFineDocumento
        '
        Me.MessaggioFineDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MessaggioFineDocumento.Location = New System.Drawing.Point(6, 13)
        Me.MessaggioFineDocumento.Multiline = True
        Me.MessaggioFineDocumento.Name = "MessaggioFineDocumento"
        Me.MessaggioFineDocumento.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MessaggioFineDocumento.Size = New System.Drawing.Size(515, 66)
        Me.MessaggioFineDocumento.TabIndex = 0
        '
        'SalvaParametri
        '
        Me.SalvaParametri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SalvaParametri.Enabled = False
        Me.SalvaParametri.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalvaParametri.ForeColor = System.Drawing.Color.Maroon
        Me.SalvaParametri.Image = CType(resources.GetObject("SalvaParametri.Image"), System.Drawing.Image)
        Me.SalvaParametri.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SalvaParametri.Location = New System.Drawing.Point(1042, 62)
        Me.SalvaParametri.Name = "SalvaParametri"
        Me.SalvaParametri.Size = New System.Drawing.Size(266, 72)
        Me.SalvaParametri.TabIndex = 174
        Me.SalvaParametri.TabStop = False
        Me.SalvaParametri.Text = "Salva Parametri"
        Me.SalvaParametri.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.IndiceSelezione)
        Me.GroupBox12.Controls.Add(Me.Griglia)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox12.Location = New System.Drawing.Point(536, 54)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(477, 637)
        Me.GroupBox12.TabIndex = 263
        Me.GroupBox12.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.CreaAutomaticamenteAnagraficaArticolo)
        Me.GroupBox13.Controls.Add(Me.CreaAutomaticamenteLotto)
        Me.GroupBox13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(4, 378)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(266, 52)
        Me.GroupBox13.TabIndex = 264
        Me.GroupBox13.TabStop = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Inserisci, Me.CancellaTipoDocumento, Me.NuovoDocumento})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1018, 50)
        Me.MenuStrip2.TabIndex = 306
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
        Me.Inserisci.Text = "Crea"
        Me.Inserisci.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Inserisci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CancellaTipoDocumento
        '
        Me.CancellaTipoDocumento.AutoSize = False
        Me.CancellaTipoDocumento.Enabled = False
        Me.CancellaTipoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaTipoDocumento.ForeColor = System.Drawing.Color.Black
        Me.CancellaTipoDocumento.Image = CType(resources.GetObject("CancellaTipoDocumento.Image"), System.Drawing.Image)
        Me.CancellaTipoDocumento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancellaTipoDocumento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CancellaTipoDocumento.Name = "CancellaTipoDocumento"
        Me.CancellaTipoDocumento.Size = New System.Drawing.Size(80, 50)
        Me.CancellaTipoDocumento.Text = "Cancella"
        Me.CancellaTipoDocumento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancellaTipoDocumento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'NuovoDocumento
        '
        Me.NuovoDocumento.AutoSize = False
        Me.NuovoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NuovoDocumento.ForeColor = System.Drawing.Color.Black
        Me.NuovoDocumento.Image = CType(resources.GetObject("NuovoDocumento.Image"), System.Drawing.Image)
        Me.NuovoDocumento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.NuovoDocumento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NuovoDocumento.Name = "NuovoDocumento"
        Me.NuovoDocumento.Size = New System.Drawing.Size(80, 50)
        Me.NuovoDocumento.Text = "Nuovo"
        Me.NuovoDocumento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.NuovoDocumento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(571, 2)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(382, 43)
        Me.LabelMenuTitolo.TabIndex = 307
        Me.LabelMenuTitolo.Text = "» tabella documenti ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 308
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Controls.Add(Me.EsportazioneXML)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(356, 54)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(174, 188)
        Me.GroupBox3.TabIndex = 309
        Me.GroupBox3.TabStop = False
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Location = New System.Drawing.Point(3, 50)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(166, 74)
        Me.Label31.TabIndex = 322
        Me.Label31.Text = "Funzione di invio / esportazione del documento in formato elettornico (PA / B2B /" & _
    " B2C)"
        '
        'Label30
        '
        Me.Label30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Gray
        Me.Label30.Location = New System.Drawing.Point(2, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(170, 15)
        Me.Label30.TabIndex = 316
        Me.Label30.Text = "Esportazione XML"
        '
        'F_TabellaDocumenti
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1018, 696)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.Destinazione)
        Me.Controls.Add(Me.SalvaParametri)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.ImpostaDocumentiDefault)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBoxTipologiaTotali)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "F_TabellaDocumenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabella Documenti"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.InformazioniNature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxTipologiaTotali.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
