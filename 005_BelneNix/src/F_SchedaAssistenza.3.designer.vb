Partial Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox8.Controls.Add(Me.CercaInQualunqueParte)
        GroupBox8.Controls.Add(Me.Label12)
        GroupBox8.Controls.Add(Me.CercaIniziali)
        GroupBox8.Location = New System.Drawing.Point(818, 175)
        GroupBox8.Name = "GroupBox8"
        GroupBox8.Size = New System.Drawing.Size(201, 28)
        GroupBox8.TabIndex = 199
        GroupBox8.TabStop = False
        '
        'CercaInQualunqueParte
        '
        CercaInQualunqueParte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CercaInQualunqueParte.Cursor = System.Windows.Forms.Cursors.Hand
        CercaInQualunqueParte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CercaInQualunqueParte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CercaInQualunqueParte.Location = New System.Drawing.Point(123, 8)
        CercaInQualunqueParte.Name = "CercaInQualunqueParte"
        CercaInQualunqueParte.Size = New System.Drawing.Size(72, NumColCodiceMagazzino)
        CercaInQualunqueParte.TabIndex = 195
        CercaInQualunqueParte.Text = "ovunque"
        CercaInQualunqueParte.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label12.Location = New System.Drawing.Point(96, 9)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(NumColSeriale, NumColImponibile)
        Label12.TabIndex = 198
        Label12.Text = "/"
        '
        'CercaIniziali
        '
        CercaIniziali.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CercaIniziali.Checked = True
        CercaIniziali.Cursor = System.Windows.Forms.Cursors.Hand
        CercaIniziali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CercaIniziali.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        CercaIniziali.Location = New System.Drawing.Point(4, 8)
        CercaIniziali.Name = "CercaIniziali"
        CercaIniziali.Size = New System.Drawing.Size(76, NumColCodiceMagazzino)
        CercaIniziali.TabIndex = 194
        CercaIniziali.TabStop = True
        CercaIniziali.Text = "da iniziali"
        CercaIniziali.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(Me.ApriMagazzino)
        GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox6.Location = New System.Drawing.Point(4, 333)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(228, 40)
        GroupBox6.TabIndex = 366
        GroupBox6.TabStop = False
        '
        'GroupBoxFatturato
        '
        GroupBoxFatturato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        GroupBoxFatturato.Controls.Add(Me.LabelDocumentoDiRiferimento)
        GroupBoxFatturato.Controls.Add(Me.DocumentoDiRiferimento)
        GroupBoxFatturato.Controls.Add(Me.Fatturato)
        GroupBoxFatturato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBoxFatturato.Location = New System.Drawing.Point(4, 623)
        GroupBoxFatturato.Name = "GroupBoxFatturato"
        GroupBoxFatturato.Size = New System.Drawing.Size(228, 60)
        GroupBoxFatturato.TabIndex = 367
        GroupBoxFatturato.TabStop = False
        '
        'LabelDocumentoDiRiferimento
        '
        LabelDocumentoDiRiferimento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LabelDocumentoDiRiferimento.BackColor = System.Drawing.Color.White
        LabelDocumentoDiRiferimento.Cursor = System.Windows.Forms.Cursors.IBeam
        LabelDocumentoDiRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelDocumentoDiRiferimento.ForeColor = System.Drawing.Color.LightGray
        LabelDocumentoDiRiferimento.Location = New System.Drawing.Point(4, 38)
        LabelDocumentoDiRiferimento.Name = "LabelDocumentoDiRiferimento"
        LabelDocumentoDiRiferimento.Size = New System.Drawing.Size(217, NumColCodiceMagazzino)
        LabelDocumentoDiRiferimento.TabIndex = 353
        LabelDocumentoDiRiferimento.Text = "Documento di riferimento"
        '
        'DocumentoDiRiferimento
        '
        DocumentoDiRiferimento.BackColor = System.Drawing.Color.White
        DocumentoDiRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DocumentoDiRiferimento.Location = New System.Drawing.Point(2, 36)
        DocumentoDiRiferimento.MaxLength = 255
        DocumentoDiRiferimento.Name = "DocumentoDiRiferimento"
        DocumentoDiRiferimento.Size = New System.Drawing.Size(224, 21)
        DocumentoDiRiferimento.TabIndex = 4
        '
        'Fatturato
        '
        Fatturato.AutoSize = True
        Fatturato.Cursor = System.Windows.Forms.Cursors.Hand
        Fatturato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Fatturato.Location = New System.Drawing.Point(5, NumColArticolo)
        Fatturato.Name = "Fatturato"
        Fatturato.Size = New System.Drawing.Size(123, 19)
        Fatturato.TabIndex = 1
        Fatturato.TabStop = False
        Fatturato.Text = "Scheda Fatturata"
        Fatturato.UseVisualStyleBackColor = True
        '
        'NonMovimentareMagazzino
        '
        NonMovimentareMagazzino.AutoSize = True
        NonMovimentareMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        NonMovimentareMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        NonMovimentareMagazzino.Location = New System.Drawing.Point(5, NumColSeriale)
        NonMovimentareMagazzino.Name = "NonMovimentareMagazzino"
        NonMovimentareMagazzino.Size = New System.Drawing.Size(186, 19)
        NonMovimentareMagazzino.TabIndex = 0
        NonMovimentareMagazzino.TabStop = False
        NonMovimentareMagazzino.Text = "Non movimentare magazzino"
        NonMovimentareMagazzino.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        GroupBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox9.Controls.Add(Me.TotaleImponibile)
        GroupBox9.Controls.Add(Me.TotaleIva)
        GroupBox9.Controls.Add(Me.TotaleDocumento)
        GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox9.Location = New System.Drawing.Point(991, 648)
        GroupBox9.Name = "GroupBox9"
        GroupBox9.Size = New System.Drawing.Size(269, 35)
        GroupBox9.TabIndex = 368
        GroupBox9.TabStop = False
        '
        'TotaleImponibile
        '
        TotaleImponibile.BackColor = System.Drawing.Color.White
        TotaleImponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TotaleImponibile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        TotaleImponibile.Location = New System.Drawing.Point(3, NumColSeriale)
        TotaleImponibile.Name = "TotaleImponibile"
        TotaleImponibile.ReadOnly = True
        TotaleImponibile.Size = New System.Drawing.Size(87, 21)
        TotaleImponibile.TabIndex = 2
        TotaleImponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleIva
        '
        TotaleIva.BackColor = System.Drawing.Color.White
        TotaleIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TotaleIva.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        TotaleIva.Location = New System.Drawing.Point(91, NumColSeriale)
        TotaleIva.Name = "TotaleIva"
        TotaleIva.ReadOnly = True
        TotaleIva.Size = New System.Drawing.Size(87, 21)
        TotaleIva.TabIndex = 1
        TotaleIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleDocumento
        '
        TotaleDocumento.BackColor = System.Drawing.Color.White
        TotaleDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        TotaleDocumento.Location = New System.Drawing.Point(179, NumColSeriale)
        TotaleDocumento.Name = "TotaleDocumento"
        TotaleDocumento.ReadOnly = True
        TotaleDocumento.Size = New System.Drawing.Size(87, 21)
        TotaleDocumento.TabIndex = 0
        TotaleDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBoxAvanzamentoRiparazione
        '
        GroupBoxAvanzamentoRiparazione.Controls.Add(Me.ComboStatiAvanzamento)
        GroupBoxAvanzamentoRiparazione.Controls.Add(Me.ConfiguraStatiAvanzamento)
        GroupBoxAvanzamentoRiparazione.Controls.Add(Me.LabelAvanzamentoRiparazione)
        GroupBoxAvanzamentoRiparazione.Controls.Add(Me.AvanzamentoRiparazione)
        GroupBoxAvanzamentoRiparazione.Controls.Add(Me.Label6)
        GroupBoxAvanzamentoRiparazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBoxAvanzamentoRiparazione.Location = New System.Drawing.Point(4, 286)
        GroupBoxAvanzamentoRiparazione.Name = "GroupBoxAvanzamentoRiparazione"
        GroupBoxAvanzamentoRiparazione.Size = New System.Drawing.Size(228, 52)
        GroupBoxAvanzamentoRiparazione.TabIndex = 369
        GroupBoxAvanzamentoRiparazione.TabStop = False
        GroupBoxAvanzamentoRiparazione.Visible = False
        '
        'ComboStatiAvanzamento
        '
        ComboStatiAvanzamento.Cursor = System.Windows.Forms.Cursors.Hand
        ComboStatiAvanzamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboStatiAvanzamento.FormattingEnabled = True
        ComboStatiAvanzamento.Location = New System.Drawing.Point(8, NumColCodiceMagazzino)
        ComboStatiAvanzamento.Name = "ComboStatiAvanzamento"
        ComboStatiAvanzamento.Size = New System.Drawing.Size(46, 23)
        ComboStatiAvanzamento.TabIndex = 368
        ComboStatiAvanzamento.TabStop = False
        ComboStatiAvanzamento.Visible = False
        '
        'ConfiguraStatiAvanzamento
        '
        ConfiguraStatiAvanzamento.Cursor = System.Windows.Forms.Cursors.Hand
        ConfiguraStatiAvanzamento.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ConfiguraStatiAvanzamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ConfiguraStatiAvanzamento.Location = New System.Drawing.Point(202, 27)
        ConfiguraStatiAvanzamento.Name = "ConfiguraStatiAvanzamento"
        ConfiguraStatiAvanzamento.Size = New System.Drawing.Size(25, 23)
        ConfiguraStatiAvanzamento.TabIndex = 367
        ConfiguraStatiAvanzamento.TabStop = False
        ConfiguraStatiAvanzamento.Text = "«"
        ConfiguraStatiAvanzamento.UseVisualStyleBackColor = True
        '
        'LabelAvanzamentoRiparazione
        '
        LabelAvanzamentoRiparazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        LabelAvanzamentoRiparazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelAvanzamentoRiparazione.Location = New System.Drawing.Point(110, 9)
        LabelAvanzamentoRiparazione.Name = "LabelAvanzamentoRiparazione"
        LabelAvanzamentoRiparazione.Size = New System.Drawing.Size(113, NumColCodiceMagazzino)
        LabelAvanzamentoRiparazione.TabIndex = 366
        LabelAvanzamentoRiparazione.Text = "Accettato"
        LabelAvanzamentoRiparazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AvanzamentoRiparazione
        '
        AvanzamentoRiparazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        AvanzamentoRiparazione.AutoSize = False
        AvanzamentoRiparazione.Cursor = System.Windows.Forms.Cursors.Hand
        AvanzamentoRiparazione.LargeChange = 1
        AvanzamentoRiparazione.Location = New System.Drawing.Point(1, 28)
        AvanzamentoRiparazione.Maximum = 4
        AvanzamentoRiparazione.Name = "AvanzamentoRiparazione"
        AvanzamentoRiparazione.Size = New System.Drawing.Size(199, 20)
        AvanzamentoRiparazione.TabIndex = 365
        AvanzamentoRiparazione.TabStop = False
        AvanzamentoRiparazione.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'Label6
        '
        Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.Gray
        Label6.Location = New System.Drawing.Point(2, 9)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(224, NumColCodiceMagazzino)
        Label6.TabIndex = 364
        Label6.Text = "Stato Riparazione:"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxTrasformaIn
        '
        GroupBoxTrasformaIn.Controls.Add(Me.NonRiportareRiferimentoInterventoRiparazione)
        GroupBoxTrasformaIn.Controls.Add(Me.NonRiportareInterventoRiparazioneEffettuata)
        GroupBoxTrasformaIn.Controls.Add(Me.ChiudiGeneraDocumento)
        GroupBoxTrasformaIn.Controls.Add(Me.Label9)
        GroupBoxTrasformaIn.Controls.Add(Me.Label10)
        GroupBoxTrasformaIn.Controls.Add(Me.DocTrasforma)
        GroupBoxTrasformaIn.Controls.Add(Me.ImpostaComeFatturato)
        GroupBoxTrasformaIn.Controls.Add(Me.GruppoNumerazioneTrasforma)
        GroupBoxTrasformaIn.Controls.Add(Me.Trasforma)
        GroupBoxTrasformaIn.Controls.Add(Me.SerieDocumentoTrasforma)
        GroupBoxTrasformaIn.Controls.Add(Me.NumeroDocumentoTrasforma)
        GroupBoxTrasformaIn.Controls.Add(Me.DataDocumentoTrasforma)
        GroupBoxTrasformaIn.Controls.Add(Me.CodiceDocumentoTrasforma)
        GroupBoxTrasformaIn.Controls.Add(Me.TipoDocumentoTrasforma)
        GroupBoxTrasformaIn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBoxTrasformaIn.Location = New System.Drawing.Point(1281, 53)
        GroupBoxTrasformaIn.Name = "GroupBoxTrasformaIn"
        GroupBoxTrasformaIn.Size = New System.Drawing.Size(636, 214)
        GroupBoxTrasformaIn.TabIndex = 370
        GroupBoxTrasformaIn.TabStop = False
        GroupBoxTrasformaIn.Visible = False
        '
        'NonRiportareRiferimentoInterventoRiparazione
        '
        NonRiportareRiferimentoInterventoRiparazione.AutoSize = True
        NonRiportareRiferimentoInterventoRiparazione.BackColor = System.Drawing.Color.White
        NonRiportareRiferimentoInterventoRiparazione.Cursor = System.Windows.Forms.Cursors.Hand
        NonRiportareRiferimentoInterventoRiparazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        NonRiportareRiferimentoInterventoRiparazione.ForeColor = System.Drawing.Color.DimGray
        NonRiportareRiferimentoInterventoRiparazione.Location = New System.Drawing.Point(6, 133)
        NonRiportareRiferimentoInterventoRiparazione.Name = "NonRiportareRiferimentoInterventoRiparazione"
        NonRiportareRiferimentoInterventoRiparazione.Size = New System.Drawing.Size(212, 19)
        NonRiportareRiferimentoInterventoRiparazione.TabIndex = 248
        NonRiportareRiferimentoInterventoRiparazione.Text = "Non riportare riferimento scheda"
        NonRiportareRiferimentoInterventoRiparazione.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        NonRiportareRiferimentoInterventoRiparazione.UseVisualStyleBackColor = False
        '
        'NonRiportareInterventoRiparazioneEffettuata
        '
        NonRiportareInterventoRiparazioneEffettuata.AutoSize = True
        NonRiportareInterventoRiparazioneEffettuata.BackColor = System.Drawing.Color.White
        NonRiportareInterventoRiparazioneEffettuata.Cursor = System.Windows.Forms.Cursors.Hand
        NonRiportareInterventoRiparazioneEffettuata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        NonRiportareInterventoRiparazioneEffettuata.ForeColor = System.Drawing.Color.DimGray
        NonRiportareInterventoRiparazioneEffettuata.Location = New System.Drawing.Point(6, 113)
        NonRiportareInterventoRiparazioneEffettuata.Name = "NonRiportareInterventoRiparazioneEffettuata"
        NonRiportareInterventoRiparazioneEffettuata.Size = New System.Drawing.Size(113, 19)
        NonRiportareInterventoRiparazioneEffettuata.TabIndex = 247
        NonRiportareInterventoRiparazioneEffettuata.Text = "Non riportare ..."
        NonRiportareInterventoRiparazioneEffettuata.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        NonRiportareInterventoRiparazioneEffettuata.UseVisualStyleBackColor = False
        '
        'ChiudiGeneraDocumento
        '
        ChiudiGeneraDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChiudiGeneraDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        ChiudiGeneraDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChiudiGeneraDocumento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        ChiudiGeneraDocumento.Location = New System.Drawing.Point(519, 167)
        ChiudiGeneraDocumento.Name = "ChiudiGeneraDocumento"
        ChiudiGeneraDocumento.Size = New System.Drawing.Size(116, 45)
        ChiudiGeneraDocumento.TabIndex = 246
        ChiudiGeneraDocumento.Text = "Chiudi"
        ChiudiGeneraDocumento.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.Color.Gray
        Label9.Location = New System.Drawing.Point(2, 52)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(516, 16)
        Label9.TabIndex = 245
        Label9.Text = "N°                     S.                Data"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.Gray
        Label10.Location = New System.Drawing.Point(2, 9)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(632, 16)
        Label10.TabIndex = 181
        Label10.Text = "Documento da Generare ..."
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DocTrasforma
        '
        DocTrasforma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DocTrasforma.BackColor = System.Drawing.Color.WhiteSmoke
        DocTrasforma.Cursor = System.Windows.Forms.Cursors.Hand
        DocTrasforma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        DocTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DocTrasforma.FormattingEnabled = True
        DocTrasforma.ImeMode = System.Windows.Forms.ImeMode.NoControl
        DocTrasforma.ItemHeight = NumColImponibile
        DocTrasforma.Location = New System.Drawing.Point(2, 26)
        DocTrasforma.MaxDropDownItems = 30
        DocTrasforma.Name = "DocTrasforma"
        DocTrasforma.Size = New System.Drawing.Size(516, 23)
        DocTrasforma.TabIndex = 180
        DocTrasforma.TabStop = False
        '
        'ImpostaComeFatturato
        '
        ImpostaComeFatturato.AutoSize = True
        ImpostaComeFatturato.BackColor = System.Drawing.Color.White
        ImpostaComeFatturato.Cursor = System.Windows.Forms.Cursors.Hand
        ImpostaComeFatturato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ImpostaComeFatturato.ForeColor = System.Drawing.Color.DimGray
        ImpostaComeFatturato.Location = New System.Drawing.Point(6, 93)
        ImpostaComeFatturato.Name = "ImpostaComeFatturato"
        ImpostaComeFatturato.Size = New System.Drawing.Size(270, 19)
        ImpostaComeFatturato.TabIndex = 170
        ImpostaComeFatturato.Text = "Imposta scheda corrente come ""Fatturata"""
        ImpostaComeFatturato.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        ImpostaComeFatturato.UseVisualStyleBackColor = False
        '
        'GruppoNumerazioneTrasforma
        '
        GruppoNumerazioneTrasforma.BackColor = System.Drawing.Color.White
        GruppoNumerazioneTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GruppoNumerazioneTrasforma.Location = New System.Drawing.Point(73, 182)
        GruppoNumerazioneTrasforma.Name = "GruppoNumerazioneTrasforma"
        GruppoNumerazioneTrasforma.Size = New System.Drawing.Size(105, 21)
        GruppoNumerazioneTrasforma.TabIndex = 169
        GruppoNumerazioneTrasforma.Visible = False
        '
        'Trasforma
        '
        Trasforma.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Trasforma.Cursor = System.Windows.Forms.Cursors.Hand
        Trasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Trasforma.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Trasforma.Location = New System.Drawing.Point(519, 25)
        Trasforma.Name = "Trasforma"
        Trasforma.Size = New System.Drawing.Size(116, 143)
        Trasforma.TabIndex = 139
        Trasforma.Text = "Genera »"
        Trasforma.UseVisualStyleBackColor = True
        '
        'SerieDocumentoTrasforma
        '
        SerieDocumentoTrasforma.BackColor = System.Drawing.SystemColors.Info
        SerieDocumentoTrasforma.Enabled = False
        SerieDocumentoTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SerieDocumentoTrasforma.Location = New System.Drawing.Point(73, 69)
        SerieDocumentoTrasforma.Name = "SerieDocumentoTrasforma"
        SerieDocumentoTrasforma.ReadOnly = True
        SerieDocumentoTrasforma.Size = New System.Drawing.Size(32, 21)
        SerieDocumentoTrasforma.TabIndex = 134
        SerieDocumentoTrasforma.TabStop = False
        '
        'NumeroDocumentoTrasforma
        '
        NumeroDocumentoTrasforma.BackColor = System.Drawing.SystemColors.Info
        NumeroDocumentoTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        NumeroDocumentoTrasforma.Location = New System.Drawing.Point(2, 69)
        NumeroDocumentoTrasforma.Name = "NumeroDocumentoTrasforma"
        NumeroDocumentoTrasforma.Size = New System.Drawing.Size(70, 21)
        NumeroDocumentoTrasforma.TabIndex = 133
        NumeroDocumentoTrasforma.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataDocumentoTrasforma
        '
        DataDocumentoTrasforma.BackColor = System.Drawing.SystemColors.Info
        DataDocumentoTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataDocumentoTrasforma.Location = New System.Drawing.Point(106, 69)
        DataDocumentoTrasforma.Name = "DataDocumentoTrasforma"
        DataDocumentoTrasforma.Size = New System.Drawing.Size(98, 21)
        DataDocumentoTrasforma.TabIndex = 135
        DataDocumentoTrasforma.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CodiceDocumentoTrasforma
        '
        CodiceDocumentoTrasforma.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        CodiceDocumentoTrasforma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        CodiceDocumentoTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CodiceDocumentoTrasforma.FormattingEnabled = True
        CodiceDocumentoTrasforma.ImeMode = System.Windows.Forms.ImeMode.NoControl
        CodiceDocumentoTrasforma.ItemHeight = NumColImponibile
        CodiceDocumentoTrasforma.Location = New System.Drawing.Point(184, 180)
        CodiceDocumentoTrasforma.MaxDropDownItems = 30
        CodiceDocumentoTrasforma.Name = "CodiceDocumentoTrasforma"
        CodiceDocumentoTrasforma.Size = New System.Drawing.Size(78, 23)
        CodiceDocumentoTrasforma.TabIndex = 129
        CodiceDocumentoTrasforma.TabStop = False
        CodiceDocumentoTrasforma.Visible = False
        '
        'TipoDocumentoTrasforma
        '
        TipoDocumentoTrasforma.BackColor = System.Drawing.SystemColors.Info
        TipoDocumentoTrasforma.Enabled = False
        TipoDocumentoTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipoDocumentoTrasforma.Location = New System.Drawing.Point(6, 182)
        TipoDocumentoTrasforma.Name = "TipoDocumentoTrasforma"
        TipoDocumentoTrasforma.ReadOnly = True
        TipoDocumentoTrasforma.Size = New System.Drawing.Size(64, 21)
        TipoDocumentoTrasforma.TabIndex = 130
        TipoDocumentoTrasforma.TabStop = False
        TipoDocumentoTrasforma.Visible = False
        '
        'GroupBoxCheckImpostazioni
        '
        GroupBoxCheckImpostazioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        GroupBoxCheckImpostazioni.Controls.Add(Me.CreaSempreSchedaAnagrafica)
        GroupBoxCheckImpostazioni.Controls.Add(Me.LinkVisualizzaSchedaOnLine)
        GroupBoxCheckImpostazioni.Controls.Add(Me.NonMovimentareMagazzino)
        GroupBoxCheckImpostazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBoxCheckImpostazioni.Location = New System.Drawing.Point(4, 469)
        GroupBoxCheckImpostazioni.Name = "GroupBoxCheckImpostazioni"
        GroupBoxCheckImpostazioni.Size = New System.Drawing.Size(228, 156)
        GroupBoxCheckImpostazioni.TabIndex = 373
        GroupBoxCheckImpostazioni.TabStop = False
        '
        'LinkVisualizzaSchedaOnLine
        '
        LinkVisualizzaSchedaOnLine.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        LinkVisualizzaSchedaOnLine.AutoSize = True
        LinkVisualizzaSchedaOnLine.Enabled = False
        LinkVisualizzaSchedaOnLine.Location = New System.Drawing.Point(5, 135)
        LinkVisualizzaSchedaOnLine.Name = "LinkVisualizzaSchedaOnLine"
        LinkVisualizzaSchedaOnLine.Size = New System.Drawing.Size(152, NumColImponibile)
        LinkVisualizzaSchedaOnLine.TabIndex = 1
        LinkVisualizzaSchedaOnLine.TabStop = True
        LinkVisualizzaSchedaOnLine.Text = "Visualizza scheda OnLine"
        LinkVisualizzaSchedaOnLine.Visible = False
        '
        'GroupBoxIncaricato
        '
        GroupBoxIncaricato.Controls.Add(Me.ConfiguraIncaricati)
        GroupBoxIncaricato.Controls.Add(Me.Incaricato)
        GroupBoxIncaricato.Controls.Add(Me.Label11)
        GroupBoxIncaricato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBoxIncaricato.ForeColor = System.Drawing.SystemColors.MenuHighlight
        GroupBoxIncaricato.Location = New System.Drawing.Point(4, 192)
        GroupBoxIncaricato.Name = "GroupBoxIncaricato"
        GroupBoxIncaricato.Size = New System.Drawing.Size(228, 52)
        GroupBoxIncaricato.TabIndex = 374
        GroupBoxIncaricato.TabStop = False
        '
        'ConfiguraIncaricati
        '
        ConfiguraIncaricati.Cursor = System.Windows.Forms.Cursors.Hand
        ConfiguraIncaricati.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ConfiguraIncaricati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ConfiguraIncaricati.Location = New System.Drawing.Point(202, 25)
        ConfiguraIncaricati.Name = "ConfiguraIncaricati"
        ConfiguraIncaricati.Size = New System.Drawing.Size(25, 25)
        ConfiguraIncaricati.TabIndex = 283
        ConfiguraIncaricati.TabStop = False
        ConfiguraIncaricati.Text = "«"
        ConfiguraIncaricati.UseVisualStyleBackColor = True
        '
        'Incaricato
        '
        Incaricato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Incaricato.Cursor = System.Windows.Forms.Cursors.Hand
        Incaricato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Incaricato.FormattingEnabled = True
        Incaricato.Location = New System.Drawing.Point(2, 26)
        Incaricato.Name = "Incaricato"
        Incaricato.Size = New System.Drawing.Size(200, 23)
        Incaricato.TabIndex = 277
        Incaricato.TabStop = False
        '
        'Label11
        '
        Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.ForeColor = System.Drawing.Color.Gray
        Label11.Location = New System.Drawing.Point(2, 9)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(224, 16)
        Label11.TabIndex = 263
        Label11.Text = "Incaricato"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxDurataIntervento
        '
        GroupBoxDurataIntervento.Controls.Add(Me.DurataIntervento)
        GroupBoxDurataIntervento.Controls.Add(Me.Label13)
        GroupBoxDurataIntervento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBoxDurataIntervento.ForeColor = System.Drawing.SystemColors.MenuHighlight
        GroupBoxDurataIntervento.Location = New System.Drawing.Point(4, 239)
        GroupBoxDurataIntervento.Name = "GroupBoxDurataIntervento"
        GroupBoxDurataIntervento.Size = New System.Drawing.Size(228, 52)
        GroupBoxDurataIntervento.TabIndex = 375
        GroupBoxDurataIntervento.TabStop = False
        '
        'DurataIntervento
        '
        DurataIntervento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DurataIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        DurataIntervento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        DurataIntervento.Enabled = False
        DurataIntervento.FormattingEnabled = True
        DurataIntervento.Location = New System.Drawing.Point(2, 26)
        DurataIntervento.Name = "DurataIntervento"
        DurataIntervento.Size = New System.Drawing.Size(224, 23)
        DurataIntervento.TabIndex = 277
        DurataIntervento.TabStop = False
        '
        'Label13
        '
        Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.Gray
        Label13.Location = New System.Drawing.Point(2, 9)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(224, 16)
        Label13.TabIndex = 263
        Label13.Text = "Durata"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxGrigliaCalendarioAppuntamenti
        '
        GroupBoxGrigliaCalendarioAppuntamenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBoxGrigliaCalendarioAppuntamenti.Controls.Add(Me.Griglia)
        GroupBoxGrigliaCalendarioAppuntamenti.Controls.Add(Me.GrigliaTemp)
        GroupBoxGrigliaCalendarioAppuntamenti.Location = New System.Drawing.Point(1294, 240)
        GroupBoxGrigliaCalendarioAppuntamenti.Name = "GroupBoxGrigliaCalendarioAppuntamenti"
        GroupBoxGrigliaCalendarioAppuntamenti.Size = New System.Drawing.Size(448, 250)
        GroupBoxGrigliaCalendarioAppuntamenti.TabIndex = 377
        GroupBoxGrigliaCalendarioAppuntamenti.TabStop = False
        GroupBoxGrigliaCalendarioAppuntamenti.Visible = False
        '
        'Griglia
        '
        Griglia.AllowUserToAddRows = False
        Griglia.AllowUserToDeleteRows = False
        Griglia.AllowUserToResizeColumns = False
        Griglia.AllowUserToResizeRows = False
        Griglia.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Griglia.BackgroundColor = System.Drawing.Color.White
        Griglia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Griglia.DefaultCellStyle = DataGridViewCellStyle2
        Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Griglia.GridColor = System.Drawing.Color.Gainsboro
        Griglia.Location = New System.Drawing.Point(6, NumColSeriale)
        Griglia.MultiSelect = False
        Griglia.Name = "Griglia"
        Griglia.RowHeadersVisible = False
        Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Griglia.Size = New System.Drawing.Size(437, 112)
        Griglia.TabIndex = 313
        Griglia.TabStop = False
        '
        'GrigliaTemp
        '
        GrigliaTemp.AllowUserToAddRows = False
        GrigliaTemp.AllowUserToDeleteRows = False
        GrigliaTemp.AllowUserToResizeColumns = False
        GrigliaTemp.AllowUserToResizeRows = False
        GrigliaTemp.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        GrigliaTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        GrigliaTemp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        GrigliaTemp.DefaultCellStyle = DataGridViewCellStyle3
        GrigliaTemp.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        GrigliaTemp.Location = New System.Drawing.Point(6, 126)
        GrigliaTemp.Name = "GrigliaTemp"
        GrigliaTemp.RowHeadersVisible = False
        GrigliaTemp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        GrigliaTemp.Size = New System.Drawing.Size(437, 118)
        GrigliaTemp.TabIndex = 312
        GrigliaTemp.TabStop = False
        '
        'GroupBoxInformazioniArticolo
        '
        GroupBoxInformazioniArticolo.Controls.Add(Me.LabelNoteArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.NoteArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.LabelAccessoriArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.AccessoriArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.LabelSerialeArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.SerialeArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.ConfiguraModelloArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.LabelModelloArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.ModelloArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.ConfiguraMarcaArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.LabelMarcaArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.MarcaArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.ConfiguraDescrizioneArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.LabelDescrizioneArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.DescrizioneArticolo)
        GroupBoxInformazioniArticolo.Controls.Add(Me.Label19)
        GroupBoxInformazioniArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBoxInformazioniArticolo.Location = New System.Drawing.Point(624, 54)
        GroupBoxInformazioniArticolo.Name = "GroupBoxInformazioniArticolo"
        GroupBoxInformazioniArticolo.Size = New System.Drawing.Size(381, 214)
        GroupBoxInformazioniArticolo.TabIndex = 353
        GroupBoxInformazioniArticolo.TabStop = False
        GroupBoxInformazioniArticolo.Visible = False
        '
        'LabelNoteArticolo
        '
        LabelNoteArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LabelNoteArticolo.BackColor = System.Drawing.Color.White
        LabelNoteArticolo.Cursor = System.Windows.Forms.Cursors.IBeam
        LabelNoteArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelNoteArticolo.ForeColor = System.Drawing.Color.LightGray
        LabelNoteArticolo.Location = New System.Drawing.Point(3, 146)
        LabelNoteArticolo.Name = "LabelNoteArticolo"
        LabelNoteArticolo.Size = New System.Drawing.Size(373, 63)
        LabelNoteArticolo.TabIndex = 378
        LabelNoteArticolo.Text = "Note ..."
        '
        'NoteArticolo
        '
        NoteArticolo.BackColor = System.Drawing.Color.White
        NoteArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        NoteArticolo.Location = New System.Drawing.Point(2, 144)
        NoteArticolo.MaxLength = 255
        NoteArticolo.Multiline = True
        NoteArticolo.Name = "NoteArticolo"
        NoteArticolo.Size = New System.Drawing.Size(377, 67)
        NoteArticolo.TabIndex = 377
        '
        'LabelAccessoriArticolo
        '
        LabelAccessoriArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LabelAccessoriArticolo.BackColor = System.Drawing.Color.White
        LabelAccessoriArticolo.Cursor = System.Windows.Forms.Cursors.IBeam
        LabelAccessoriArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelAccessoriArticolo.ForeColor = System.Drawing.Color.LightGray
        LabelAccessoriArticolo.Location = New System.Drawing.Point(3, 124)
        LabelAccessoriArticolo.Name = "LabelAccessoriArticolo"
        LabelAccessoriArticolo.Size = New System.Drawing.Size(373, NumColCodiceMagazzino)
        LabelAccessoriArticolo.TabIndex = 376
        LabelAccessoriArticolo.Text = "Accessori ..."
        '
        'AccessoriArticolo
        '
        AccessoriArticolo.BackColor = System.Drawing.Color.White
        AccessoriArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AccessoriArticolo.Location = New System.Drawing.Point(2, 122)
        AccessoriArticolo.MaxLength = 255
        AccessoriArticolo.Name = "AccessoriArticolo"
        AccessoriArticolo.Size = New System.Drawing.Size(377, 21)
        AccessoriArticolo.TabIndex = 375
        '
        'LabelSerialeArticolo
        '
        LabelSerialeArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LabelSerialeArticolo.BackColor = System.Drawing.Color.White
        LabelSerialeArticolo.Cursor = System.Windows.Forms.Cursors.IBeam
        LabelSerialeArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelSerialeArticolo.ForeColor = System.Drawing.Color.LightGray
        LabelSerialeArticolo.Location = New System.Drawing.Point(3, 102)
        LabelSerialeArticolo.Name = "LabelSerialeArticolo"
        LabelSerialeArticolo.Size = New System.Drawing.Size(373, NumColCodiceMagazzino)
        LabelSerialeArticolo.TabIndex = 374
        LabelSerialeArticolo.Text = "Seriale ..."
        '
        'SerialeArticolo
        '
        SerialeArticolo.BackColor = System.Drawing.Color.White
        SerialeArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SerialeArticolo.Location = New System.Drawing.Point(2, 100)
        SerialeArticolo.MaxLength = 255
        SerialeArticolo.Name = "SerialeArticolo"
        SerialeArticolo.Size = New System.Drawing.Size(377, 21)
        SerialeArticolo.TabIndex = 373
        '
        'ConfiguraModelloArticolo
        '
        ConfiguraModelloArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        ConfiguraModelloArticolo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ConfiguraModelloArticolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ConfiguraModelloArticolo.Location = New System.Drawing.Point(355, 75)
        ConfiguraModelloArticolo.Name = "ConfiguraModelloArticolo"
        ConfiguraModelloArticolo.Size = New System.Drawing.Size(25, 25)
        ConfiguraModelloArticolo.TabIndex = 372
        ConfiguraModelloArticolo.TabStop = False
        ConfiguraModelloArticolo.Text = "«"
        ConfiguraModelloArticolo.UseVisualStyleBackColor = True
        '
        'LabelModelloArticolo
        '
        LabelModelloArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LabelModelloArticolo.BackColor = System.Drawing.Color.White
        LabelModelloArticolo.Cursor = System.Windows.Forms.Cursors.IBeam
        LabelModelloArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelModelloArticolo.ForeColor = System.Drawing.Color.LightGray

    End Sub

End Class
