Partial Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_RaggruppamentoDocumenti))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CercaAnagrafica = New System.Windows.Forms.Button
        Me.PEC = New System.Windows.Forms.TextBox
        Me.CodiceUfficio = New System.Windows.Forms.TextBox
        Me.LabelProvincia = New System.Windows.Forms.Label
        Me.LabelCap = New System.Windows.Forms.Label
        Me.LabelComune = New System.Windows.Forms.Label
        Me.LabelCodiceAnagrafica = New System.Windows.Forms.Label
        Me.LabelRagioneSociale = New System.Windows.Forms.Label
        Me.LabelCodiceFiscale = New System.Windows.Forms.Label
        Me.LabelPartitaIva = New System.Windows.Forms.Label
        Me.LabelStato = New System.Windows.Forms.Label
        Me.LabelIndirizzo = New System.Windows.Forms.Label
        Me.ResetCampiAnagrafica = New System.Windows.Forms.Button
        Me.Stato = New System.Windows.Forms.TextBox
        Me.Provincia = New System.Windows.Forms.TextBox
        Me.Comune = New System.Windows.Forms.TextBox
        Me.Cap = New System.Windows.Forms.TextBox
        Me.Indirizzo = New System.Windows.Forms.TextBox
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox
        Me.RagioneSociale = New System.Windows.Forms.ComboBox
        Me.CodiceFiscale = New System.Windows.Forms.TextBox
        Me.PartitaIva = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.LabelInserisciTutti = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.GrigliaTEMP = New System.Windows.Forms.DataGridView
        Me.CambiaOrdinamento = New System.Windows.Forms.Button
        Me.ColoreInfo = New System.Windows.Forms.Panel
        Me.GrigliaDocumenti = New System.Windows.Forms.DataGridView
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LabelNumeroDocumentiDaRaggruppare = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.CancellazioneMultipla = New System.Windows.Forms.Button
        Me.PulsantePerImmagine = New System.Windows.Forms.Button
        Me.GrigliaDocumentiDaRaggruppare = New System.Windows.Forms.DataGridView
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.DaTerzi = New System.Windows.Forms.CheckBox
        Me.GruppoNumerazioneArrivo = New System.Windows.Forms.TextBox
        Me.CodiceDocumentoArrivo = New System.Windows.Forms.ComboBox
        Me.TipoDocumentoArrivo = New System.Windows.Forms.TextBox
        Me.DocArrivo = New System.Windows.Forms.ComboBox
        Me.SerieDocumentoArrivo = New System.Windows.Forms.TextBox
        Me.NumeroDocumentoArrivo = New System.Windows.Forms.TextBox
        Me.DataDocumentoArrivo = New System.Windows.Forms.TextBox
        Me.Raggruppa = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RiportaDescrizioneIntervento = New System.Windows.Forms.CheckBox
        Me.NonInserireRigaVuota = New System.Windows.Forms.CheckBox
        Me.ImpostaFatturato = New System.Windows.Forms.CheckBox
        Me.SoloTotaleDocumento = New System.Windows.Forms.CheckBox
        Me.SoloRigheConPrezzo = New System.Windows.Forms.CheckBox
        Me.RiportaDestinazioneMerce = New System.Windows.Forms.CheckBox
        Me.OmettiRiferimenti = New System.Windows.Forms.CheckBox
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.DescrizioneCommessa = New System.Windows.Forms.ComboBox
        Me.CodiceCommessa = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.LabelCodiceCommessa = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.IndiceCommessa = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.ProponiMesePrecedente = New System.Windows.Forms.CheckBox
        Me.LabelAlDocumento = New System.Windows.Forms.Label
        Me.LabelDalDocumento = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Al = New System.Windows.Forms.TextBox
        Me.Doc = New System.Windows.Forms.ComboBox
        Me.Dal = New System.Windows.Forms.TextBox
        Me.ResetDocumenti = New System.Windows.Forms.Button
        Me.CodiceDocumentoPartenza = New System.Windows.Forms.ComboBox
        Me.TipoDocumentoPartenza = New System.Windows.Forms.TextBox
        Me.ResetDate = New System.Windows.Forms.Button
        Me.GroupBoxFatturato = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.SoloNonFatturati = New System.Windows.Forms.RadioButton
        Me.SoloFatturati = New System.Windows.Forms.RadioButton
        Me.Tutti = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.CaricaSoloPagamentiConfigurati = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CodicePagamento = New System.Windows.Forms.ComboBox
        Me.Pagamento = New System.Windows.Forms.ComboBox
        Me.GroupBoxAgente = New System.Windows.Forms.GroupBox
        Me.PercentualeProvvigioneAgente = New System.Windows.Forms.Label
        Me.CodiceAgente = New System.Windows.Forms.ComboBox
        Me.Agente = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar
        Me.LabelMenuTitolo = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.LabelCausale = New System.Windows.Forms.Label
        Me.Causale = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LabelTelefonoDestinazione = New System.Windows.Forms.Label
        Me.LabelStatoDestinazione = New System.Windows.Forms.Label
        Me.LabelDestinazione = New System.Windows.Forms.Label
        Me.LabelProvinciaDestinazione = New System.Windows.Forms.Label
        Me.RagioneSocialeDestinazione = New System.Windows.Forms.TextBox
        Me.LabelComuneDestinazione = New System.Windows.Forms.Label
        Me.LabelCapDestinazione = New System.Windows.Forms.Label
        Me.ResetDestinazione = New System.Windows.Forms.Button
        Me.ProvinciaDestinazione = New System.Windows.Forms.TextBox
        Me.LabelIndirizzoDestinazione = New System.Windows.Forms.Label
        Me.IndirizzoDestinazione = New System.Windows.Forms.TextBox
        Me.ComuneDestinazione = New System.Windows.Forms.TextBox
        Me.CapDestinazione = New System.Windows.Forms.TextBox
        Me.StatoDestinazione = New System.Windows.Forms.TextBox
        Me.TelefonoDestinazione = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Tipologia = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrigliaTEMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaDocumenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GrigliaDocumentiDaRaggruppare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBoxFatturato.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBoxAgente.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CercaAnagrafica)
        Me.GroupBox1.Controls.Add(Me.PEC)
        Me.GroupBox1.Controls.Add(Me.CodiceUfficio)
        Me.GroupBox1.Controls.Add(Me.LabelProvincia)
        Me.GroupBox1.Controls.Add(Me.LabelCap)
        Me.GroupBox1.Controls.Add(Me.LabelComune)
        Me.GroupBox1.Controls.Add(Me.LabelCodiceAnagrafica)
        Me.GroupBox1.Controls.Add(Me.LabelRagioneSociale)
        Me.GroupBox1.Controls.Add(Me.LabelCodiceFiscale)
        Me.GroupBox1.Controls.Add(Me.LabelPartitaIva)
        Me.GroupBox1.Controls.Add(Me.LabelStato)
        Me.GroupBox1.Controls.Add(Me.LabelIndirizzo)
        Me.GroupBox1.Controls.Add(Me.ResetCampiAnagrafica)
        Me.GroupBox1.Controls.Add(Me.Stato)
        Me.GroupBox1.Controls.Add(Me.Provincia)
        Me.GroupBox1.Controls.Add(Me.Comune)
        Me.GroupBox1.Controls.Add(Me.Cap)
        Me.GroupBox1.Controls.Add(Me.Indirizzo)
        Me.GroupBox1.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox1.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBox1.Controls.Add(Me.RagioneSociale)
        Me.GroupBox1.Controls.Add(Me.CodiceFiscale)
        Me.GroupBox1.Controls.Add(Me.PartitaIva)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 102)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(277, 162)
        Me.GroupBox1.TabIndex = 169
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
        Me.Label1.Size = New System.Drawing.Size(273, 16)
        Me.Label1.TabIndex = 267
        Me.Label1.Text = "Intestazione Documento da Creare"
        '
        'CercaAnagrafica
        '
        Me.CercaAnagrafica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CercaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaAnagrafica.ForeColor = System.Drawing.Color.Black
        Me.CercaAnagrafica.Image = CType(resources.GetObject("CercaAnagrafica.Image"), System.Drawing.Image)
        Me.CercaAnagrafica.Location = New System.Drawing.Point(252, 47)
        Me.CercaAnagrafica.Name = "CercaAnagrafica"
        Me.CercaAnagrafica.Size = New System.Drawing.Size(24, 25)
        Me.CercaAnagrafica.TabIndex = 358
        Me.CercaAnagrafica.TabStop = False
        Me.CercaAnagrafica.UseVisualStyleBackColor = True
        '
        'PEC
        '
        Me.PEC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PEC.Location = New System.Drawing.Point(118, 25)
        Me.PEC.MaxLength = 255
        Me.PEC.Name = "PEC"
        Me.PEC.Size = New System.Drawing.Size(38, 21)
        Me.PEC.TabIndex = 281
        Me.PEC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PEC.Visible = False
        '
        'CodiceUfficio
        '
        Me.CodiceUfficio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceUfficio.Location = New System.Drawing.Point(208, 25)
        Me.CodiceUfficio.MaxLength = 255
        Me.CodiceUfficio.Name = "CodiceUfficio"
        Me.CodiceUfficio.Size = New System.Drawing.Size(38, 21)
        Me.CodiceUfficio.TabIndex = 280
        Me.CodiceUfficio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CodiceUfficio.Visible = False
        '
        'LabelProvincia
        '
        Me.LabelProvincia.BackColor = System.Drawing.Color.White
        Me.LabelProvincia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelProvincia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProvincia.ForeColor = System.Drawing.Color.Silver
        Me.LabelProvincia.Location = New System.Drawing.Point(232, 95)
        Me.LabelProvincia.Name = "LabelProvincia"
        Me.LabelProvincia.Size = New System.Drawing.Size(39, 18)
        Me.LabelProvincia.TabIndex = 279
        Me.LabelProvincia.Text = "Pr ..."
        Me.LabelProvincia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCap
        '
        Me.LabelCap.BackColor = System.Drawing.Color.White
        Me.LabelCap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCap.ForeColor = System.Drawing.Color.Silver
        Me.LabelCap.Location = New System.Drawing.Point(3, 95)
        Me.LabelCap.Name = "LabelCap"
        Me.LabelCap.Size = New System.Drawing.Size(54, 18)
        Me.LabelCap.TabIndex = 278
        Me.LabelCap.Text = "Cap ..."
        Me.LabelCap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelComune
        '
        Me.LabelComune.BackColor = System.Drawing.Color.White
        Me.LabelComune.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelComune.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelComune.ForeColor = System.Drawing.Color.Silver
        Me.LabelComune.Location = New System.Drawing.Point(60, 95)
        Me.LabelComune.Name = "LabelComune"
        Me.LabelComune.Size = New System.Drawing.Size(168, 18)
        Me.LabelComune.TabIndex = 277
        Me.LabelComune.Text = "Comune ..."
        Me.LabelComune.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCodiceAnagrafica
        '
        Me.LabelCodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.LabelCodiceAnagrafica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceAnagrafica.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceAnagrafica.Location = New System.Drawing.Point(3, 27)
        Me.LabelCodiceAnagrafica.Name = "LabelCodiceAnagrafica"
        Me.LabelCodiceAnagrafica.Size = New System.Drawing.Size(84, 18)
        Me.LabelCodiceAnagrafica.TabIndex = 276
        Me.LabelCodiceAnagrafica.Text = "Codice ..."
        Me.LabelCodiceAnagrafica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRagioneSociale
        '
        Me.LabelRagioneSociale.BackColor = System.Drawing.Color.White
        Me.LabelRagioneSociale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRagioneSociale.ForeColor = System.Drawing.Color.Silver
        Me.LabelRagioneSociale.Location = New System.Drawing.Point(3, 49)
        Me.LabelRagioneSociale.Name = "LabelRagioneSociale"
        Me.LabelRagioneSociale.Size = New System.Drawing.Size(245, 21)
        Me.LabelRagioneSociale.TabIndex = 275
        Me.LabelRagioneSociale.Text = "Ragione Sociale ..."
        Me.LabelRagioneSociale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCodiceFiscale
        '
        Me.LabelCodiceFiscale.BackColor = System.Drawing.Color.White
        Me.LabelCodiceFiscale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceFiscale.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceFiscale.Location = New System.Drawing.Point(123, 117)
        Me.LabelCodiceFiscale.Name = "LabelCodiceFiscale"
        Me.LabelCodiceFiscale.Size = New System.Drawing.Size(150, 18)
        Me.LabelCodiceFiscale.TabIndex = 274
        Me.LabelCodiceFiscale.Text = "Codice Fiscale ..."
        Me.LabelCodiceFiscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPartitaIva
        '
        Me.LabelPartitaIva.BackColor = System.Drawing.Color.White
        Me.LabelPartitaIva.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPartitaIva.ForeColor = System.Drawing.Color.Silver
        Me.LabelPartitaIva.Location = New System.Drawing.Point(3, 117)
        Me.LabelPartitaIva.Name = "LabelPartitaIva"
        Me.LabelPartitaIva.Size = New System.Drawing.Size(115, 18)
        Me.LabelPartitaIva.TabIndex = 273
        Me.LabelPartitaIva.Text = "P.Iva ..."
        Me.LabelPartitaIva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelStato
        '
        Me.LabelStato.BackColor = System.Drawing.Color.White
        Me.LabelStato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelStato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStato.ForeColor = System.Drawing.Color.Silver
        Me.LabelStato.Location = New System.Drawing.Point(4, 139)
        Me.LabelStato.Name = "LabelStato"
        Me.LabelStato.Size = New System.Drawing.Size(268, 18)
        Me.LabelStato.TabIndex = 272
        Me.LabelStato.Text = "Stato ..."
        Me.LabelStato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelIndirizzo
        '
        Me.LabelIndirizzo.BackColor = System.Drawing.Color.White
        Me.LabelIndirizzo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIndirizzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndirizzo.ForeColor = System.Drawing.Color.Silver
        Me.LabelIndirizzo.Location = New System.Drawing.Point(4, 73)
        Me.LabelIndirizzo.Name = "LabelIndirizzo"
        Me.LabelIndirizzo.Size = New System.Drawing.Size(268, 18)
        Me.LabelIndirizzo.TabIndex = 268
        Me.LabelIndirizzo.Text = "Indirizzo ..."
        Me.LabelIndirizzo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ResetCampiAnagrafica
        '
        Me.ResetCampiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiAnagrafica.Image = CType(resources.GetObject("ResetCampiAnagrafica.Image"), System.Drawing.Image)
        Me.ResetCampiAnagrafica.Location = New System.Drawing.Point(88, 25)
        Me.ResetCampiAnagrafica.Name = "ResetCampiAnagrafica"
        Me.ResetCampiAnagrafica.Size = New System.Drawing.Size(24, 23)
        Me.ResetCampiAnagrafica.TabIndex = 134
        Me.ResetCampiAnagrafica.TabStop = False
        Me.ResetCampiAnagrafica.UseVisualStyleBackColor = True
        '
        'Stato
        '
        Me.Stato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stato.Location = New System.Drawing.Point(2, 138)
        Me.Stato.MaxLength = 255
        Me.Stato.Name = "Stato"
        Me.Stato.Size = New System.Drawing.Size(273, 21)
        Me.Stato.TabIndex = 8
        '
        'Provincia
        '
        Me.Provincia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Provincia.Location = New System.Drawing.Point(231, 94)
        Me.Provincia.MaxLength = 255
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Size = New System.Drawing.Size(44, 21)
        Me.Provincia.TabIndex = 5
        Me.Provincia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Comune
        '
        Me.Comune.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comune.Location = New System.Drawing.Point(59, 94)
        Me.Comune.MaxLength = 255
        Me.Comune.Name = "Comune"
        Me.Comune.Size = New System.Drawing.Size(171, 21)
        Me.Comune.TabIndex = 4
        '
        'Cap
        '
        Me.Cap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cap.Location = New System.Drawing.Point(2, 94)
        Me.Cap.MaxLength = 255
        Me.Cap.Name = "Cap"
        Me.Cap.Size = New System.Drawing.Size(56, 21)
        Me.Cap.TabIndex = 3
        Me.Cap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Indirizzo
        '
        Me.Indirizzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indirizzo.Location = New System.Drawing.Point(2, 72)
        Me.Indirizzo.MaxLength = 255
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Size = New System.Drawing.Size(273, 21)
        Me.Indirizzo.TabIndex = 2
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(156, 24)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.IndiceAnagrafica.TabIndex = 125
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.CodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(2, 26)
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(86, 21)
        Me.CodiceAnagrafica.TabIndex = 0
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
        Me.RagioneSociale.Location = New System.Drawing.Point(2, 48)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(250, 23)
        Me.RagioneSociale.TabIndex = 1
        '
        'CodiceFiscale
        '
        Me.CodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFiscale.Location = New System.Drawing.Point(121, 116)
        Me.CodiceFiscale.MaxLength = 255
        Me.CodiceFiscale.Name = "CodiceFiscale"
        Me.CodiceFiscale.Size = New System.Drawing.Size(154, 21)
        Me.CodiceFiscale.TabIndex = 7
        '
        'PartitaIva
        '
        Me.PartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIva.Location = New System.Drawing.Point(2, 116)
        Me.PartitaIva.MaxLength = 255
        Me.PartitaIva.Name = "PartitaIva"
        Me.PartitaIva.Size = New System.Drawing.Size(118, 21)
        Me.PartitaIva.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LabelInserisciTutti)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.GrigliaTEMP)
        Me.GroupBox2.Controls.Add(Me.CambiaOrdinamento)
        Me.GroupBox2.Controls.Add(Me.ColoreInfo)
        Me.GroupBox2.Controls.Add(Me.GrigliaDocumenti)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(287, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(973, 431)
        Me.GroupBox2.TabIndex = 170
        Me.GroupBox2.TabStop = False
        '
        'LabelInserisciTutti
        '
        Me.LabelInserisciTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInserisciTutti.AutoSize = True
        Me.LabelInserisciTutti.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelInserisciTutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelInserisciTutti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInserisciTutti.LinkColor = System.Drawing.Color.MediumBlue
        Me.LabelInserisciTutti.Location = New System.Drawing.Point(882, 9)
        Me.LabelInserisciTutti.Name = "LabelInserisciTutti"
        Me.LabelInserisciTutti.Size = New System.Drawing.Size(86, 15)
        Me.LabelInserisciTutti.TabIndex = 269
        Me.LabelInserisciTutti.TabStop = True
        Me.LabelInserisciTutti.Text = "Inserisci tutti »"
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
        Me.Label2.Size = New System.Drawing.Size(969, 15)
        Me.Label2.TabIndex = 268
        Me.Label2.Text = "Documenti ..."
        '
        'GrigliaTEMP
        '
        Me.GrigliaTEMP.AllowUserToAddRows = False
        Me.GrigliaTEMP.AllowUserToDeleteRows = False
        Me.GrigliaTEMP.AllowUserToResizeColumns = False
        Me.GrigliaTEMP.AllowUserToResizeRows = False
        Me.GrigliaTEMP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaTEMP.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaTEMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTEMP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTEMP.DefaultCellStyle = DataGridViewCellStyle6
        Me.GrigliaTEMP.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTEMP.Location = New System.Drawing.Point(20, 134)
        Me.GrigliaTEMP.MultiSelect = False
        Me.GrigliaTEMP.Name = "GrigliaTEMP"
        Me.GrigliaTEMP.RowHeadersVisible = False
        Me.GrigliaTEMP.Size = New System.Drawing.Size(932, 177)
        Me.GrigliaTEMP.TabIndex = 195
        Me.GrigliaTEMP.TabStop = False
        Me.GrigliaTEMP.Visible = False
        '
        'CambiaOrdinamento
        '
        Me.CambiaOrdinamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CambiaOrdinamento.Image = CType(resources.GetObject("CambiaOrdinamento.Image"), System.Drawing.Image)
        Me.CambiaOrdinamento.Location = New System.Drawing.Point(354, 26)
        Me.CambiaOrdinamento.Name = "CambiaOrdinamento"
        Me.CambiaOrdinamento.Size = New System.Drawing.Size(23, 20)
        Me.CambiaOrdinamento.TabIndex = 194
        Me.CambiaOrdinamento.UseVisualStyleBackColor = True
        '
        'ColoreInfo
        '
        Me.ColoreInfo.BackColor = System.Drawing.SystemColors.Info
        Me.ColoreInfo.Location = New System.Drawing.Point(482, 42)
        Me.ColoreInfo.Name = "ColoreInfo"
        Me.ColoreInfo.Size = New System.Drawing.Size(27, 24)
        Me.ColoreInfo.TabIndex = 193
        Me.ColoreInfo.Visible = False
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaDocumenti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.GrigliaDocumenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaDocumenti.DefaultCellStyle = DataGridViewCellStyle8
        Me.GrigliaDocumenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaDocumenti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaDocumenti.Location = New System.Drawing.Point(2, 25)
        Me.GrigliaDocumenti.MultiSelect = False
        Me.GrigliaDocumenti.Name = "GrigliaDocumenti"
        Me.GrigliaDocumenti.RowHeadersVisible = False
        Me.GrigliaDocumenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaDocumenti.Size = New System.Drawing.Size(969, 403)
        Me.GrigliaDocumenti.TabIndex = 5
        Me.GrigliaDocumenti.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.LabelNumeroDocumentiDaRaggruppare)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.CancellazioneMultipla)
        Me.GroupBox3.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox3.Controls.Add(Me.GrigliaDocumentiDaRaggruppare)
        Me.GroupBox3.Controls.Add(Me.ProgressBar1)
        Me.GroupBox3.Controls.Add(Me.GroupBox9)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(287, 483)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(972, 199)
        Me.GroupBox3.TabIndex = 171
        Me.GroupBox3.TabStop = False
        '
        'LabelNumeroDocumentiDaRaggruppare
        '
        Me.LabelNumeroDocumentiDaRaggruppare.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNumeroDocumentiDaRaggruppare.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelNumeroDocumentiDaRaggruppare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroDocumentiDaRaggruppare.ForeColor = System.Drawing.Color.White
        Me.LabelNumeroDocumentiDaRaggruppare.Location = New System.Drawing.Point(624, 10)
        Me.LabelNumeroDocumentiDaRaggruppare.Name = "LabelNumeroDocumentiDaRaggruppare"
        Me.LabelNumeroDocumentiDaRaggruppare.Size = New System.Drawing.Size(342, 14)
        Me.LabelNumeroDocumentiDaRaggruppare.TabIndex = 270
        Me.LabelNumeroDocumentiDaRaggruppare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(2, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(264, 15)
        Me.Label12.TabIndex = 265
        Me.Label12.Text = "Opzioni di Raggruppamento"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(270, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(699, 15)
        Me.Label10.TabIndex = 269
        Me.Label10.Text = "Documenti / Interventi da Raggruppare"
        '
        'CancellazioneMultipla
        '
        Me.CancellazioneMultipla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancellazioneMultipla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellazioneMultipla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellazioneMultipla.Image = CType(resources.GetObject("CancellazioneMultipla.Image"), System.Drawing.Image)
        Me.CancellazioneMultipla.Location = New System.Drawing.Point(675, 51)
        Me.CancellazioneMultipla.Name = "CancellazioneMultipla"
        Me.CancellazioneMultipla.Size = New System.Drawing.Size(32, 22)
        Me.CancellazioneMultipla.TabIndex = 165
        Me.CancellazioneMultipla.TabStop = False
        Me.CancellazioneMultipla.UseVisualStyleBackColor = True
        Me.CancellazioneMultipla.Visible = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(613, 89)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 145
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'GrigliaDocumentiDaRaggruppare
        '
        Me.GrigliaDocumentiDaRaggruppare.AllowUserToAddRows = False
        Me.GrigliaDocumentiDaRaggruppare.AllowUserToDeleteRows = False
        Me.GrigliaDocumentiDaRaggruppare.AllowUserToResizeColumns = False
        Me.GrigliaDocumentiDaRaggruppare.AllowUserToResizeRows = False
        Me.GrigliaDocumentiDaRaggruppare.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaDocumentiDaRaggruppare.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaDocumentiDaRaggruppare.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaDocumentiDaRaggruppare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaDocumentiDaRaggruppare.DefaultCellStyle = DataGridViewCellStyle9
        Me.GrigliaDocumentiDaRaggruppare.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaDocumentiDaRaggruppare.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaDocumentiDaRaggruppare.Location = New System.Drawing.Point(270, 26)
        Me.GrigliaDocumentiDaRaggruppare.MultiSelect = False
        Me.GrigliaDocumentiDaRaggruppare.Name = "GrigliaDocumentiDaRaggruppare"
        Me.GrigliaDocumentiDaRaggruppare.RowHeadersVisible = False
        Me.GrigliaDocumentiDaRaggruppare.Size = New System.Drawing.Size(510, 152)
        Me.GrigliaDocumentiDaRaggruppare.TabIndex = 5
        Me.GrigliaDocumentiDaRaggruppare.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(5, 181)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(775, 12)
        Me.ProgressBar1.TabIndex = 174
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.DaTerzi)
        Me.GroupBox9.Controls.Add(Me.GruppoNumerazioneArrivo)
        Me.GroupBox9.Controls.Add(Me.CodiceDocumentoArrivo)
        Me.GroupBox9.Controls.Add(Me.TipoDocumentoArrivo)
        Me.GroupBox9.Controls.Add(Me.DocArrivo)
        Me.GroupBox9.Controls.Add(Me.SerieDocumentoArrivo)
        Me.GroupBox9.Controls.Add(Me.NumeroDocumentoArrivo)
        Me.GroupBox9.Controls.Add(Me.DataDocumentoArrivo)
        Me.GroupBox9.Controls.Add(Me.Raggruppa)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(783, 19)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(184, 176)
        Me.GroupBox9.TabIndex = 271
        Me.GroupBox9.TabStop = False
        '
        'DaTerzi
        '
        Me.DaTerzi.AutoSize = True
        Me.DaTerzi.Enabled = False
        Me.DaTerzi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaTerzi.ForeColor = System.Drawing.Color.Black
        Me.DaTerzi.Location = New System.Drawing.Point(292, 59)
        Me.DaTerzi.Name = "DaTerzi"
        Me.DaTerzi.Size = New System.Drawing.Size(76, 19)
        Me.DaTerzi.TabIndex = 195
        Me.DaTerzi.Text = "(da Terzi)"
        Me.DaTerzi.UseVisualStyleBackColor = True
        Me.DaTerzi.Visible = False
        '
        'GruppoNumerazioneArrivo
        '
        Me.GruppoNumerazioneArrivo.BackColor = System.Drawing.Color.White
        Me.GruppoNumerazioneArrivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GruppoNumerazioneArrivo.Location = New System.Drawing.Point(292, 114)
        Me.GruppoNumerazioneArrivo.Name = "GruppoNumerazioneArrivo"
        Me.GruppoNumerazioneArrivo.Size = New System.Drawing.Size(105, 21)
        Me.GruppoNumerazioneArrivo.TabIndex = 181
        Me.GruppoNumerazioneArrivo.Visible = False
        '
        'CodiceDocumentoArrivo
        '
        Me.CodiceDocumentoArrivo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodiceDocumentoArrivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceDocumentoArrivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumentoArrivo.FormattingEnabled = True
        Me.CodiceDocumentoArrivo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceDocumentoArrivo.ItemHeight = 15
        Me.CodiceDocumentoArrivo.Location = New System.Drawing.Point(298, 138)
        Me.CodiceDocumentoArrivo.MaxDropDownItems = 30
        Me.CodiceDocumentoArrivo.Name = "CodiceDocumentoArrivo"
        Me.CodiceDocumentoArrivo.Size = New System.Drawing.Size(78, 23)
        Me.CodiceDocumentoArrivo.TabIndex = 134
        Me.CodiceDocumentoArrivo.TabStop = False
        Me.CodiceDocumentoArrivo.Visible = False
        '
        'TipoDocumentoArrivo
        '
        Me.TipoDocumentoArrivo.BackColor = System.Drawing.SystemColors.Info
        Me.TipoDocumentoArrivo.Enabled = False
        Me.TipoDocumentoArrivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoArrivo.Location = New System.Drawing.Point(292, 87)
        Me.TipoDocumentoArrivo.Name = "TipoDocumentoArrivo"
        Me.TipoDocumentoArrivo.ReadOnly = True
        Me.TipoDocumentoArrivo.Size = New System.Drawing.Size(163, 21)
        Me.TipoDocumentoArrivo.TabIndex = 135
        Me.TipoDocumentoArrivo.TabStop = False
        Me.TipoDocumentoArrivo.Visible = False
        '
        'DocArrivo
        '
        Me.DocArrivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DocArrivo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DocArrivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocArrivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DocArrivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocArrivo.FormattingEnabled = True
        Me.DocArrivo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DocArrivo.IntegralHeight = False
        Me.DocArrivo.ItemHeight = 15
        Me.DocArrivo.Location = New System.Drawing.Point(2, 127)
        Me.DocArrivo.MaxDropDownItems = 15
        Me.DocArrivo.Name = "DocArrivo"
        Me.DocArrivo.Size = New System.Drawing.Size(180, 23)
        Me.DocArrivo.TabIndex = 193
        Me.DocArrivo.TabStop = False
        '
        'SerieDocumentoArrivo
        '
        Me.SerieDocumentoArrivo.BackColor = System.Drawing.SystemColors.Info
        Me.SerieDocumentoArrivo.Enabled = False
        Me.SerieDocumentoArrivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerieDocumentoArrivo.Location = New System.Drawing.Point(55, 151)
        Me.SerieDocumentoArrivo.Name = "SerieDocumentoArrivo"
        Me.SerieDocumentoArrivo.ReadOnly = True
        Me.SerieDocumentoArrivo.Size = New System.Drawing.Size(37, 21)
        Me.SerieDocumentoArrivo.TabIndex = 141
        Me.SerieDocumentoArrivo.TabStop = False
        '
        'NumeroDocumentoArrivo
        '
        Me.NumeroDocumentoArrivo.BackColor = System.Drawing.SystemColors.Info
        Me.NumeroDocumentoArrivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroDocumentoArrivo.Location = New System.Drawing.Point(2, 151)
        Me.NumeroDocumentoArrivo.Name = "NumeroDocumentoArrivo"
        Me.NumeroDocumentoArrivo.Size = New System.Drawing.Size(52, 21)
        Me.NumeroDocumentoArrivo.TabIndex = 178
        Me.NumeroDocumentoArrivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataDocumentoArrivo
        '
        Me.DataDocumentoArrivo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataDocumentoArrivo.BackColor = System.Drawing.SystemColors.Info
        Me.DataDocumentoArrivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataDocumentoArrivo.Location = New System.Drawing.Point(93, 151)
        Me.DataDocumentoArrivo.Name = "DataDocumentoArrivo"
        Me.DataDocumentoArrivo.Size = New System.Drawing.Size(89, 21)
        Me.DataDocumentoArrivo.TabIndex = 179
        Me.DataDocumentoArrivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Raggruppa
        '
        Me.Raggruppa.BackColor = System.Drawing.SystemColors.Control
        Me.Raggruppa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Raggruppa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Raggruppa.Image = CType(resources.GetObject("Raggruppa.Image"), System.Drawing.Image)
        Me.Raggruppa.Location = New System.Drawing.Point(1, 8)
        Me.Raggruppa.Name = "Raggruppa"
        Me.Raggruppa.Size = New System.Drawing.Size(182, 118)
        Me.Raggruppa.TabIndex = 180
        Me.Raggruppa.TabStop = False
        Me.Raggruppa.Text = "« Raggruppa in ..."
        Me.Raggruppa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Raggruppa.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RiportaDescrizioneIntervento)
        Me.GroupBox7.Controls.Add(Me.NonInserireRigaVuota)
        Me.GroupBox7.Controls.Add(Me.ImpostaFatturato)
        Me.GroupBox7.Controls.Add(Me.SoloTotaleDocumento)
        Me.GroupBox7.Controls.Add(Me.SoloRigheConPrezzo)
        Me.GroupBox7.Controls.Add(Me.RiportaDestinazioneMerce)
        Me.GroupBox7.Controls.Add(Me.OmettiRiferimenti)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(3, 19)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(262, 160)
        Me.GroupBox7.TabIndex = 175
        Me.GroupBox7.TabStop = False
        '
        'RiportaDescrizioneIntervento
        '
        Me.RiportaDescrizioneIntervento.AutoSize = True
        Me.RiportaDescrizioneIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RiportaDescrizioneIntervento.Location = New System.Drawing.Point(5, 97)
        Me.RiportaDescrizioneIntervento.Name = "RiportaDescrizioneIntervento"
        Me.RiportaDescrizioneIntervento.Size = New System.Drawing.Size(241, 19)
        Me.RiportaDescrizioneIntervento.TabIndex = 266
        Me.RiportaDescrizioneIntervento.Text = "Riporta descrizione intervento effettuato"
        Me.RiportaDescrizioneIntervento.UseVisualStyleBackColor = True
        '
        'NonInserireRigaVuota
        '
        Me.NonInserireRigaVuota.AutoSize = True
        Me.NonInserireRigaVuota.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonInserireRigaVuota.Location = New System.Drawing.Point(5, 61)
        Me.NonInserireRigaVuota.Name = "NonInserireRigaVuota"
        Me.NonInserireRigaVuota.Size = New System.Drawing.Size(150, 19)
        Me.NonInserireRigaVuota.TabIndex = 178
        Me.NonInserireRigaVuota.Text = "Non inserire riga vuota"
        Me.NonInserireRigaVuota.UseVisualStyleBackColor = True
        '
        'ImpostaFatturato
        '
        Me.ImpostaFatturato.AutoSize = True
        Me.ImpostaFatturato.Checked = True
        Me.ImpostaFatturato.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ImpostaFatturato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImpostaFatturato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImpostaFatturato.Location = New System.Drawing.Point(6, 137)
        Me.ImpostaFatturato.Name = "ImpostaFatturato"
        Me.ImpostaFatturato.Size = New System.Drawing.Size(176, 19)
        Me.ImpostaFatturato.TabIndex = 4
        Me.ImpostaFatturato.Text = "Imposta come ""Fatturato"" "
        Me.ImpostaFatturato.UseVisualStyleBackColor = True
        '
        'SoloTotaleDocumento
        '
        Me.SoloTotaleDocumento.AutoSize = True
        Me.SoloTotaleDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloTotaleDocumento.Location = New System.Drawing.Point(5, 79)
        Me.SoloTotaleDocumento.Name = "SoloTotaleDocumento"
        Me.SoloTotaleDocumento.Size = New System.Drawing.Size(204, 19)
        Me.SoloTotaleDocumento.TabIndex = 3
        Me.SoloTotaleDocumento.Text = "Riporta solo il totale (documenti)"
        Me.SoloTotaleDocumento.UseVisualStyleBackColor = True
        '
        'SoloRigheConPrezzo
        '
        Me.SoloRigheConPrezzo.AutoSize = True
        Me.SoloRigheConPrezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloRigheConPrezzo.Location = New System.Drawing.Point(5, 44)
        Me.SoloRigheConPrezzo.Name = "SoloRigheConPrezzo"
        Me.SoloRigheConPrezzo.Size = New System.Drawing.Size(202, 19)
        Me.SoloRigheConPrezzo.TabIndex = 2
        Me.SoloRigheConPrezzo.Text = "Solo righe con prezzo valorizzato"
        Me.SoloRigheConPrezzo.UseVisualStyleBackColor = True
        '
        'RiportaDestinazioneMerce
        '
        Me.RiportaDestinazioneMerce.AutoSize = True
        Me.RiportaDestinazioneMerce.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RiportaDestinazioneMerce.Location = New System.Drawing.Point(5, 27)
        Me.RiportaDestinazioneMerce.Name = "RiportaDestinazioneMerce"
        Me.RiportaDestinazioneMerce.Size = New System.Drawing.Size(135, 19)
        Me.RiportaDestinazioneMerce.TabIndex = 1
        Me.RiportaDestinazioneMerce.Text = "Riporta destinazioni"
        Me.RiportaDestinazioneMerce.UseVisualStyleBackColor = True
        '
        'OmettiRiferimenti
        '
        Me.OmettiRiferimenti.AutoSize = True
        Me.OmettiRiferimenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OmettiRiferimenti.Location = New System.Drawing.Point(5, 10)
        Me.OmettiRiferimenti.Name = "OmettiRiferimenti"
        Me.OmettiRiferimenti.Size = New System.Drawing.Size(120, 19)
        Me.OmettiRiferimenti.TabIndex = 0
        Me.OmettiRiferimenti.Text = "Ometti riferimenti"
        Me.OmettiRiferimenti.UseVisualStyleBackColor = True
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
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
        Me.DescrizioneCommessa.Location = New System.Drawing.Point(70, 26)
        Me.DescrizioneCommessa.MaxLength = 255
        Me.DescrizioneCommessa.Name = "DescrizioneCommessa"
        Me.DescrizioneCommessa.Size = New System.Drawing.Size(205, 23)
        Me.DescrizioneCommessa.TabIndex = 262
        '
        'CodiceCommessa
        '
        Me.CodiceCommessa.BackColor = System.Drawing.Color.White
        Me.CodiceCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCommessa.Location = New System.Drawing.Point(2, 26)
        Me.CodiceCommessa.Multiline = True
        Me.CodiceCommessa.Name = "CodiceCommessa"
        Me.CodiceCommessa.Size = New System.Drawing.Size(67, 23)
        Me.CodiceCommessa.TabIndex = 261
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.LabelCodiceCommessa)
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Controls.Add(Me.IndiceCommessa)
        Me.GroupBox8.Controls.Add(Me.CodiceCommessa)
        Me.GroupBox8.Controls.Add(Me.DescrizioneCommessa)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(4, 405)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(277, 52)
        Me.GroupBox8.TabIndex = 263
        Me.GroupBox8.TabStop = False
        '
        'LabelCodiceCommessa
        '
        Me.LabelCodiceCommessa.BackColor = System.Drawing.Color.White
        Me.LabelCodiceCommessa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceCommessa.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceCommessa.Location = New System.Drawing.Point(3, 27)
        Me.LabelCodiceCommessa.Name = "LabelCodiceCommessa"
        Me.LabelCodiceCommessa.Size = New System.Drawing.Size(64, 21)
        Me.LabelCodiceCommessa.TabIndex = 277
        Me.LabelCodiceCommessa.Text = "Codice ..."
        Me.LabelCodiceCommessa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Label7.TabIndex = 265
        Me.Label7.Text = "Commessa"
        '
        'IndiceCommessa
        '
        Me.IndiceCommessa.BackColor = System.Drawing.Color.Red
        Me.IndiceCommessa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IndiceCommessa.FormattingEnabled = True
        Me.IndiceCommessa.Location = New System.Drawing.Point(111, 25)
        Me.IndiceCommessa.Name = "IndiceCommessa"
        Me.IndiceCommessa.Size = New System.Drawing.Size(48, 23)
        Me.IndiceCommessa.TabIndex = 264
        Me.IndiceCommessa.TabStop = False
        Me.IndiceCommessa.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ProponiMesePrecedente)
        Me.GroupBox5.Controls.Add(Me.LabelAlDocumento)
        Me.GroupBox5.Controls.Add(Me.LabelDalDocumento)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Al)
        Me.GroupBox5.Controls.Add(Me.Doc)
        Me.GroupBox5.Controls.Add(Me.Dal)
        Me.GroupBox5.Controls.Add(Me.ResetDocumenti)
        Me.GroupBox5.Controls.Add(Me.CodiceDocumentoPartenza)
        Me.GroupBox5.Controls.Add(Me.TipoDocumentoPartenza)
        Me.GroupBox5.Controls.Add(Me.ResetDate)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox5.Location = New System.Drawing.Point(4, 260)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(277, 74)
        Me.GroupBox5.TabIndex = 264
        Me.GroupBox5.TabStop = False
        '
        'ProponiMesePrecedente
        '
        Me.ProponiMesePrecedente.AutoSize = True
        Me.ProponiMesePrecedente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ProponiMesePrecedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProponiMesePrecedente.ForeColor = System.Drawing.Color.Black
        Me.ProponiMesePrecedente.Location = New System.Drawing.Point(150, 52)
        Me.ProponiMesePrecedente.Name = "ProponiMesePrecedente"
        Me.ProponiMesePrecedente.Size = New System.Drawing.Size(97, 19)
        Me.ProponiMesePrecedente.TabIndex = 274
        Me.ProponiMesePrecedente.Text = "« Mese Prec."
        Me.ProponiMesePrecedente.UseVisualStyleBackColor = True
        '
        'LabelAlDocumento
        '
        Me.LabelAlDocumento.BackColor = System.Drawing.Color.White
        Me.LabelAlDocumento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAlDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlDocumento.ForeColor = System.Drawing.Color.Silver
        Me.LabelAlDocumento.Location = New System.Drawing.Point(77, 51)
        Me.LabelAlDocumento.Name = "LabelAlDocumento"
        Me.LabelAlDocumento.Size = New System.Drawing.Size(69, 18)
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
        Me.LabelDalDocumento.Location = New System.Drawing.Point(4, 51)
        Me.LabelDalDocumento.Name = "LabelDalDocumento"
        Me.LabelDalDocumento.Size = New System.Drawing.Size(69, 18)
        Me.LabelDalDocumento.TabIndex = 272
        Me.LabelDalDocumento.Text = "Dal ..."
        Me.LabelDalDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.Label4.TabIndex = 265
        Me.Label4.Text = "Documento"
        '
        'Al
        '
        Me.Al.BackColor = System.Drawing.Color.White
        Me.Al.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Al.Location = New System.Drawing.Point(75, 50)
        Me.Al.Name = "Al"
        Me.Al.Size = New System.Drawing.Size(72, 21)
        Me.Al.TabIndex = 3
        Me.Al.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.Doc.Location = New System.Drawing.Point(2, 26)
        Me.Doc.MaxDropDownItems = 15
        Me.Doc.Name = "Doc"
        Me.Doc.Size = New System.Drawing.Size(273, 23)
        Me.Doc.TabIndex = 0
        Me.Doc.TabStop = False
        '
        'Dal
        '
        Me.Dal.BackColor = System.Drawing.Color.White
        Me.Dal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dal.Location = New System.Drawing.Point(2, 50)
        Me.Dal.Name = "Dal"
        Me.Dal.Size = New System.Drawing.Size(72, 21)
        Me.Dal.TabIndex = 2
        Me.Dal.TabStop = False
        Me.Dal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ResetDocumenti
        '
        Me.ResetDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDocumenti.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetDocumenti.Image = CType(resources.GetObject("ResetDocumenti.Image"), System.Drawing.Image)
        Me.ResetDocumenti.Location = New System.Drawing.Point(210, 83)
        Me.ResetDocumenti.Name = "ResetDocumenti"
        Me.ResetDocumenti.Size = New System.Drawing.Size(23, 25)
        Me.ResetDocumenti.TabIndex = 145
        Me.ResetDocumenti.TabStop = False
        Me.ResetDocumenti.UseVisualStyleBackColor = True
        Me.ResetDocumenti.Visible = False
        '
        'CodiceDocumentoPartenza
        '
        Me.CodiceDocumentoPartenza.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodiceDocumentoPartenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceDocumentoPartenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumentoPartenza.FormattingEnabled = True
        Me.CodiceDocumentoPartenza.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceDocumentoPartenza.ItemHeight = 15
        Me.CodiceDocumentoPartenza.Location = New System.Drawing.Point(123, 84)
        Me.CodiceDocumentoPartenza.MaxDropDownItems = 30
        Me.CodiceDocumentoPartenza.Name = "CodiceDocumentoPartenza"
        Me.CodiceDocumentoPartenza.Size = New System.Drawing.Size(78, 23)
        Me.CodiceDocumentoPartenza.TabIndex = 0
        Me.CodiceDocumentoPartenza.TabStop = False
        Me.CodiceDocumentoPartenza.Visible = False
        '
        'TipoDocumentoPartenza
        '
        Me.TipoDocumentoPartenza.BackColor = System.Drawing.SystemColors.Info
        Me.TipoDocumentoPartenza.Enabled = False
        Me.TipoDocumentoPartenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoPartenza.Location = New System.Drawing.Point(3, 86)
        Me.TipoDocumentoPartenza.Name = "TipoDocumentoPartenza"
        Me.TipoDocumentoPartenza.ReadOnly = True
        Me.TipoDocumentoPartenza.Size = New System.Drawing.Size(163, 21)
        Me.TipoDocumentoPartenza.TabIndex = 1
        Me.TipoDocumentoPartenza.TabStop = False
        Me.TipoDocumentoPartenza.Visible = False
        '
        'ResetDate
        '
        Me.ResetDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetDate.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetDate.Image = CType(resources.GetObject("ResetDate.Image"), System.Drawing.Image)
        Me.ResetDate.Location = New System.Drawing.Point(252, 49)
        Me.ResetDate.Name = "ResetDate"
        Me.ResetDate.Size = New System.Drawing.Size(24, 23)
        Me.ResetDate.TabIndex = 143
        Me.ResetDate.TabStop = False
        Me.ResetDate.UseVisualStyleBackColor = True
        '
        'GroupBoxFatturato
        '
        Me.GroupBoxFatturato.Controls.Add(Me.Label16)
        Me.GroupBoxFatturato.Controls.Add(Me.Label5)
        Me.GroupBoxFatturato.Controls.Add(Me.SoloNonFatturati)
        Me.GroupBoxFatturato.Controls.Add(Me.SoloFatturati)
        Me.GroupBoxFatturato.Controls.Add(Me.Tutti)
        Me.GroupBoxFatturato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxFatturato.Location = New System.Drawing.Point(4, 330)
        Me.GroupBoxFatturato.Name = "GroupBoxFatturato"
        Me.GroupBoxFatturato.Size = New System.Drawing.Size(277, 31)
        Me.GroupBoxFatturato.TabIndex = 265
        Me.GroupBoxFatturato.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(61, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 15)
        Me.Label16.TabIndex = 138
        Me.Label16.Text = "/"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(155, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 15)
        Me.Label5.TabIndex = 137
        Me.Label5.Text = "/"
        '
        'SoloNonFatturati
        '
        Me.SoloNonFatturati.AutoSize = True
        Me.SoloNonFatturati.Checked = True
        Me.SoloNonFatturati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloNonFatturati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloNonFatturati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SoloNonFatturati.Location = New System.Drawing.Point(171, 9)
        Me.SoloNonFatturati.Name = "SoloNonFatturati"
        Me.SoloNonFatturati.Size = New System.Drawing.Size(97, 19)
        Me.SoloNonFatturati.TabIndex = 2
        Me.SoloNonFatturati.TabStop = True
        Me.SoloNonFatturati.Text = "Non Fatturati"
        Me.SoloNonFatturati.UseVisualStyleBackColor = True
        '
        'SoloFatturati
        '
        Me.SoloFatturati.AutoSize = True
        Me.SoloFatturati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloFatturati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloFatturati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SoloFatturati.Location = New System.Drawing.Point(79, 9)
        Me.SoloFatturati.Name = "SoloFatturati"
        Me.SoloFatturati.Size = New System.Drawing.Size(72, 19)
        Me.SoloFatturati.TabIndex = 1
        Me.SoloFatturati.Text = "Fatturati"
        Me.SoloFatturati.UseVisualStyleBackColor = True
        '
        'Tutti
        '
        Me.Tutti.AutoSize = True
        Me.Tutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tutti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tutti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Tutti.Location = New System.Drawing.Point(5, 9)
        Me.Tutti.Name = "Tutti"
        Me.Tutti.Size = New System.Drawing.Size(49, 19)
        Me.Tutti.TabIndex = 0
        Me.Tutti.Text = "Tutti"
        Me.Tutti.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CaricaSoloPagamentiConfigurati)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.CodicePagamento)
        Me.GroupBox6.Controls.Add(Me.Pagamento)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox6.Location = New System.Drawing.Point(4, 357)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(277, 52)
        Me.GroupBox6.TabIndex = 270
        Me.GroupBox6.TabStop = False
        '
        'CaricaSoloPagamentiConfigurati
        '
        Me.CaricaSoloPagamentiConfigurati.AutoSize = True
        Me.CaricaSoloPagamentiConfigurati.BackColor = System.Drawing.Color.White
        Me.CaricaSoloPagamentiConfigurati.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CaricaSoloPagamentiConfigurati.Checked = True
        Me.CaricaSoloPagamentiConfigurati.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CaricaSoloPagamentiConfigurati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CaricaSoloPagamentiConfigurati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaricaSoloPagamentiConfigurati.ForeColor = System.Drawing.Color.Gray
        Me.CaricaSoloPagamentiConfigurati.Location = New System.Drawing.Point(88, 10)
        Me.CaricaSoloPagamentiConfigurati.Name = "CaricaSoloPagamentiConfigurati"
        Me.CaricaSoloPagamentiConfigurati.Size = New System.Drawing.Size(177, 19)
        Me.CaricaSoloPagamentiConfigurati.TabIndex = 268
        Me.CaricaSoloPagamentiConfigurati.Text = "Solo Pagamenti Configurati"
        Me.CaricaSoloPagamentiConfigurati.UseVisualStyleBackColor = False
        Me.CaricaSoloPagamentiConfigurati.Visible = False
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
        Me.Label6.Text = "Pagamento"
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
        Me.CodicePagamento.Size = New System.Drawing.Size(67, 23)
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
        Me.Pagamento.Location = New System.Drawing.Point(70, 26)
        Me.Pagamento.MaxLength = 255
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.Size = New System.Drawing.Size(205, 23)
        Me.Pagamento.TabIndex = 265
        Me.Pagamento.TabStop = False
        '
        'GroupBoxAgente
        '
        Me.GroupBoxAgente.Controls.Add(Me.PercentualeProvvigioneAgente)
        Me.GroupBoxAgente.Controls.Add(Me.CodiceAgente)
        Me.GroupBoxAgente.Controls.Add(Me.Agente)
        Me.GroupBoxAgente.Controls.Add(Me.Label15)
        Me.GroupBoxAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxAgente.Location = New System.Drawing.Point(4, 453)
        Me.GroupBoxAgente.Name = "GroupBoxAgente"
        Me.GroupBoxAgente.Size = New System.Drawing.Size(277, 52)
        Me.GroupBoxAgente.TabIndex = 269
        Me.GroupBoxAgente.TabStop = False
        '
        'PercentualeProvvigioneAgente
        '
        Me.PercentualeProvvigioneAgente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercentualeProvvigioneAgente.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.PercentualeProvvigioneAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeProvvigioneAgente.ForeColor = System.Drawing.Color.DimGray
        Me.PercentualeProvvigioneAgente.Location = New System.Drawing.Point(171, 10)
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
        Me.CodiceAgente.Size = New System.Drawing.Size(67, 23)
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
        Me.Agente.Location = New System.Drawing.Point(70, 26)
        Me.Agente.MaxLength = 255
        Me.Agente.Name = "Agente"
        Me.Agente.Size = New System.Drawing.Size(205, 23)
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
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi})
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
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 297
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(473, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(727, 43)
        Me.LabelMenuTitolo.TabIndex = 298
        Me.LabelMenuTitolo.Text = "» raggruppamento documenti / interventi ..."
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.LabelCausale)
        Me.GroupBox10.Controls.Add(Me.Causale)
        Me.GroupBox10.Controls.Add(Me.Label3)
        Me.GroupBox10.Controls.Add(Me.LabelTelefonoDestinazione)
        Me.GroupBox10.Controls.Add(Me.LabelStatoDestinazione)
        Me.GroupBox10.Controls.Add(Me.LabelDestinazione)
        Me.GroupBox10.Controls.Add(Me.LabelProvinciaDestinazione)
        Me.GroupBox10.Controls.Add(Me.RagioneSocialeDestinazione)
        Me.GroupBox10.Controls.Add(Me.LabelComuneDestinazione)
        Me.GroupBox10.Controls.Add(Me.LabelCapDestinazione)
        Me.GroupBox10.Controls.Add(Me.ResetDestinazione)
        Me.GroupBox10.Controls.Add(Me.ProvinciaDestinazione)
        Me.GroupBox10.Controls.Add(Me.LabelIndirizzoDestinazione)
        Me.GroupBox10.Controls.Add(Me.IndirizzoDestinazione)
        Me.GroupBox10.Controls.Add(Me.ComuneDestinazione)
        Me.GroupBox10.Controls.Add(Me.CapDestinazione)
        Me.GroupBox10.Controls.Add(Me.StatoDestinazione)
        Me.GroupBox10.Controls.Add(Me.TelefonoDestinazione)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(4, 501)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(277, 140)
        Me.GroupBox10.TabIndex = 300
        Me.GroupBox10.TabStop = False
        '
        'LabelCausale
        '
        Me.LabelCausale.BackColor = System.Drawing.Color.White
        Me.LabelCausale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCausale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCausale.ForeColor = System.Drawing.Color.Silver
        Me.LabelCausale.Location = New System.Drawing.Point(3, 115)
        Me.LabelCausale.Name = "LabelCausale"
        Me.LabelCausale.Size = New System.Drawing.Size(255, 21)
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
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(2, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(273, 16)
        Me.Label3.TabIndex = 269
        Me.Label3.Text = "Destinazione"
        '
        'LabelTelefonoDestinazione
        '
        Me.LabelTelefonoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelTelefonoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelTelefonoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTelefonoDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelTelefonoDestinazione.Location = New System.Drawing.Point(143, 93)
        Me.LabelTelefonoDestinazione.Name = "LabelTelefonoDestinazione"
        Me.LabelTelefonoDestinazione.Size = New System.Drawing.Size(128, 18)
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
        Me.LabelDestinazione.Location = New System.Drawing.Point(4, 27)
        Me.LabelDestinazione.Name = "LabelDestinazione"
        Me.LabelDestinazione.Size = New System.Drawing.Size(247, 18)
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
        Me.LabelProvinciaDestinazione.Size = New System.Drawing.Size(39, 18)
        Me.LabelProvinciaDestinazione.TabIndex = 232
        Me.LabelProvinciaDestinazione.Text = "Pr ..."
        Me.LabelProvinciaDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RagioneSocialeDestinazione
        '
        Me.RagioneSocialeDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RagioneSocialeDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeDestinazione.Location = New System.Drawing.Point(2, 26)
        Me.RagioneSocialeDestinazione.MaxLength = 255
        Me.RagioneSocialeDestinazione.Name = "RagioneSocialeDestinazione"
        Me.RagioneSocialeDestinazione.Size = New System.Drawing.Size(250, 21)
        Me.RagioneSocialeDestinazione.TabIndex = 0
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
        'LabelIndirizzoDestinazione
        '
        Me.LabelIndirizzoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelIndirizzoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIndirizzoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndirizzoDestinazione.ForeColor = System.Drawing.Color.Silver
        Me.LabelIndirizzoDestinazione.Location = New System.Drawing.Point(4, 49)
        Me.LabelIndirizzoDestinazione.Name = "LabelIndirizzoDestinazione"
        Me.LabelIndirizzoDestinazione.Size = New System.Drawing.Size(269, 18)
        Me.LabelIndirizzoDestinazione.TabIndex = 229
        Me.LabelIndirizzoDestinazione.Text = "Indirizzo ..."
        Me.LabelIndirizzoDestinazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Tipologia)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.ComboBox2)
        Me.GroupBox4.Controls.Add(Me.TextBox3)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(277, 52)
        Me.GroupBox4.TabIndex = 301
        Me.GroupBox4.TabStop = False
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
        Me.Label8.TabIndex = 268
        Me.Label8.Text = "Tipo Raggruppamento"
        '
        'Tipologia
        '
        Me.Tipologia.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tipologia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tipologia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tipologia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tipologia.FormattingEnabled = True
        Me.Tipologia.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Tipologia.IntegralHeight = False
        Me.Tipologia.ItemHeight = 15
        Me.Tipologia.Items.AddRange(New Object() {"Documenti", "Interventi"})
        Me.Tipologia.Location = New System.Drawing.Point(2, 26)
        Me.Tipologia.MaxDropDownItems = 15
        Me.Tipologia.Name = "Tipologia"
        Me.Tipologia.Size = New System.Drawing.Size(273, 23)
        Me.Tipologia.TabIndex = 0
        Me.Tipologia.TabStop = False
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(210, 83)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 25)
        Me.Button1.TabIndex = 145
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ComboBox2.ItemHeight = 15
        Me.ComboBox2.Location = New System.Drawing.Point(123, 84)
        Me.ComboBox2.MaxDropDownItems = 30
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(78, 23)
        Me.ComboBox2.TabIndex = 0
        Me.ComboBox2.TabStop = False
        Me.ComboBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(3, 86)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(163, 21)
        Me.TextBox3.TabIndex = 1
        Me.TextBox3.TabStop = False
        Me.TextBox3.Visible = False
        '
        'F_RaggruppamentoDocumenti
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBoxFatturato)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBoxAgente)
        Me.Controls.Add(Me.GroupBox10)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_RaggruppamentoDocumenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Raggruppamento Documenti"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.GrigliaTEMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GrigliaDocumentiDaRaggruppare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBoxFatturato.ResumeLayout(False)
        Me.GroupBoxFatturato.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBoxAgente.ResumeLayout(False)
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
