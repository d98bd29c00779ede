Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Documenti))
        '
        'Lotti
        '
        Me.Lotti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lotti.ForeColor = System.Drawing.Color.Gray
        Me.Lotti.Location = New System.Drawing.Point(65, 110)
        Me.Lotti.Name = "Lotti"
        Me.Lotti.Size = New System.Drawing.Size(49, NumColEvaso)
        Me.Lotti.TabIndex = 213
        Me.Lotti.Text = "Lotti"
        Me.Lotti.UseVisualStyleBackColor = True
        '
        'EsportazioneXML
        '
        Me.EsportazioneXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EsportazioneXML.AutoSize = True
        Me.EsportazioneXML.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EsportazioneXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EsportazioneXML.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportazioneXML.ForeColor = System.Drawing.Color.Gray
        Me.EsportazioneXML.Location = New System.Drawing.Point(65, 91)
        Me.EsportazioneXML.Name = "EsportazioneXML"
        Me.EsportazioneXML.Size = New System.Drawing.Size(49, NumColEvaso)
        Me.EsportazioneXML.TabIndex = 212
        Me.EsportazioneXML.Text = "XML"
        Me.EsportazioneXML.UseVisualStyleBackColor = True
        '
        'Evaso
        '
        Me.Evaso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Evaso.AutoSize = True
        Me.Evaso.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Evaso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Evaso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Evaso.ForeColor = System.Drawing.Color.Gray
        Me.Evaso.Location = New System.Drawing.Point(54, 34)
        Me.Evaso.Name = "Evaso"
        Me.Evaso.Size = New System.Drawing.Size(60, NumColEvaso)
        Me.Evaso.TabIndex = 205
        Me.Evaso.Text = "Evaso"
        Me.Evaso.UseVisualStyleBackColor = True
        '
        'Agenti
        '
        Me.Agenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Agenti.AutoSize = True
        Me.Agenti.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Agenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Agenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agenti.ForeColor = System.Drawing.Color.Gray
        Me.Agenti.Location = New System.Drawing.Point(54, 53)
        Me.Agenti.Name = "Agenti"
        Me.Agenti.Size = New System.Drawing.Size(60, NumColEvaso)
        Me.Agenti.TabIndex = 206
        Me.Agenti.Text = "Agenti"
        Me.Agenti.UseVisualStyleBackColor = True
        '
        'DaTerzi
        '
        Me.DaTerzi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DaTerzi.AutoSize = True
        Me.DaTerzi.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DaTerzi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DaTerzi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DaTerzi.ForeColor = System.Drawing.Color.Gray
        Me.DaTerzi.Location = New System.Drawing.Point(47, 16)
        Me.DaTerzi.Name = "DaTerzi"
        Me.DaTerzi.Size = New System.Drawing.Size(67, NumColEvaso)
        Me.DaTerzi.TabIndex = 208
        Me.DaTerzi.Text = "DaTerzi"
        Me.DaTerzi.UseVisualStyleBackColor = True
        '
        'Seriali
        '
        Me.Seriali.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Seriali.AutoSize = True
        Me.Seriali.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Seriali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Seriali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Seriali.ForeColor = System.Drawing.Color.Gray
        Me.Seriali.Location = New System.Drawing.Point(53, 72)
        Me.Seriali.Name = "Seriali"
        Me.Seriali.Size = New System.Drawing.Size(61, NumColEvaso)
        Me.Seriali.TabIndex = 211
        Me.Seriali.Text = "Seriali"
        Me.Seriali.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.SezioneTotaliInStampa)
        Me.GroupBox22.Controls.Add(Me.DocumentoACliente)
        Me.GroupBox22.Controls.Add(Me.DocumentoAFornitore)
        Me.GroupBox22.Enabled = False
        Me.GroupBox22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox22.Location = New System.Drawing.Point(3, NumColScadenzaLotto)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(144, 183)
        Me.GroupBox22.TabIndex = 216
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Anagrafiche"
        '
        'SezioneTotaliInStampa
        '
        Me.SezioneTotaliInStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SezioneTotaliInStampa.BackColor = System.Drawing.Color.White
        Me.SezioneTotaliInStampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SezioneTotaliInStampa.Location = New System.Drawing.Point(41, 63)
        Me.SezioneTotaliInStampa.Name = "SezioneTotaliInStampa"
        Me.SezioneTotaliInStampa.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.SezioneTotaliInStampa.TabIndex = 214
        Me.SezioneTotaliInStampa.Visible = False
        '
        'DocumentoACliente
        '
        Me.DocumentoACliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DocumentoACliente.AutoSize = True
        Me.DocumentoACliente.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DocumentoACliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocumentoACliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentoACliente.ForeColor = System.Drawing.Color.Gray
        Me.DocumentoACliente.Location = New System.Drawing.Point(74, 16)
        Me.DocumentoACliente.Name = "DocumentoACliente"
        Me.DocumentoACliente.Size = New System.Drawing.Size(61, NumColEvaso)
        Me.DocumentoACliente.TabIndex = 212
        Me.DocumentoACliente.Text = "Clienti"
        Me.DocumentoACliente.UseVisualStyleBackColor = True
        '
        'DocumentoAFornitore
        '
        Me.DocumentoAFornitore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DocumentoAFornitore.AutoSize = True
        Me.DocumentoAFornitore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DocumentoAFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocumentoAFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentoAFornitore.ForeColor = System.Drawing.Color.Gray
        Me.DocumentoAFornitore.Location = New System.Drawing.Point(64, 34)
        Me.DocumentoAFornitore.Name = "DocumentoAFornitore"
        Me.DocumentoAFornitore.Size = New System.Drawing.Size(71, NumColEvaso)
        Me.DocumentoAFornitore.TabIndex = 213
        Me.DocumentoAFornitore.Text = "Fornitori"
        Me.DocumentoAFornitore.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.CreaAutomaticamenteLotto)
        Me.GroupBox20.Controls.Add(Me.Scarica)
        Me.GroupBox20.Controls.Add(Me.CreaAutomaticamenteAnagraficaArticolo)
        Me.GroupBox20.Controls.Add(Me.Carica)
        Me.GroupBox20.Controls.Add(Me.Impegna)
        Me.GroupBox20.Controls.Add(Me.OrdinaPerCliente)
        Me.GroupBox20.Controls.Add(Me.OrdinaAFornitore)
        Me.GroupBox20.Enabled = False
        Me.GroupBox20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox20.Location = New System.Drawing.Point(150, NumColScadenzaLotto)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(158, 183)
        Me.GroupBox20.TabIndex = 215
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Magazzino"
        '
        'CreaAutomaticamenteLotto
        '
        Me.CreaAutomaticamenteLotto.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CreaAutomaticamenteLotto.AutoSize = True
        Me.CreaAutomaticamenteLotto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CreaAutomaticamenteLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaAutomaticamenteLotto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaAutomaticamenteLotto.ForeColor = System.Drawing.Color.Gray
        Me.CreaAutomaticamenteLotto.Location = New System.Drawing.Point(74, 124)
        Me.CreaAutomaticamenteLotto.Name = "CreaAutomaticamenteLotto"
        Me.CreaAutomaticamenteLotto.Size = New System.Drawing.Size(75, NumColEvaso)
        Me.CreaAutomaticamenteLotto.TabIndex = 268
        Me.CreaAutomaticamenteLotto.Text = "Crea lotti"
        Me.CreaAutomaticamenteLotto.UseVisualStyleBackColor = True
        '
        'Scarica
        '
        Me.Scarica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Scarica.AutoSize = True
        Me.Scarica.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Scarica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Scarica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scarica.ForeColor = System.Drawing.Color.Gray
        Me.Scarica.Location = New System.Drawing.Point(82, 16)
        Me.Scarica.Name = "Scarica"
        Me.Scarica.Size = New System.Drawing.Size(67, NumColEvaso)
        Me.Scarica.TabIndex = 200
        Me.Scarica.Text = "Scarica"
        Me.Scarica.UseVisualStyleBackColor = True
        '
        'CreaAutomaticamenteAnagraficaArticolo
        '
        Me.CreaAutomaticamenteAnagraficaArticolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CreaAutomaticamenteAnagraficaArticolo.AutoSize = True
        Me.CreaAutomaticamenteAnagraficaArticolo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CreaAutomaticamenteAnagraficaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaAutomaticamenteAnagraficaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaAutomaticamenteAnagraficaArticolo.ForeColor = System.Drawing.Color.Gray
        Me.CreaAutomaticamenteAnagraficaArticolo.Location = New System.Drawing.Point(57, 106)
        Me.CreaAutomaticamenteAnagraficaArticolo.Name = "CreaAutomaticamenteAnagraficaArticolo"
        Me.CreaAutomaticamenteAnagraficaArticolo.Size = New System.Drawing.Size(92, NumColEvaso)
        Me.CreaAutomaticamenteAnagraficaArticolo.TabIndex = 210
        Me.CreaAutomaticamenteAnagraficaArticolo.Text = "Crea articoli"
        Me.CreaAutomaticamenteAnagraficaArticolo.UseVisualStyleBackColor = True
        '
        'Carica
        '
        Me.Carica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Carica.AutoSize = True
        Me.Carica.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Carica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Carica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Carica.ForeColor = System.Drawing.Color.Gray
        Me.Carica.Location = New System.Drawing.Point(87, 34)
        Me.Carica.Name = "Carica"
        Me.Carica.Size = New System.Drawing.Size(62, NumColEvaso)
        Me.Carica.TabIndex = 201
        Me.Carica.Text = "Carica"
        Me.Carica.UseVisualStyleBackColor = True
        '
        'Impegna
        '
        Me.Impegna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Impegna.AutoSize = True
        Me.Impegna.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Impegna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Impegna.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Impegna.ForeColor = System.Drawing.Color.Gray
        Me.Impegna.Location = New System.Drawing.Point(74, 52)
        Me.Impegna.Name = "Impegna"
        Me.Impegna.Size = New System.Drawing.Size(75, NumColEvaso)
        Me.Impegna.TabIndex = 202
        Me.Impegna.Text = "Impegna"
        Me.Impegna.UseVisualStyleBackColor = True
        '
        'OrdinaPerCliente
        '
        Me.OrdinaPerCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrdinaPerCliente.AutoSize = True
        Me.OrdinaPerCliente.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OrdinaPerCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdinaPerCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinaPerCliente.ForeColor = System.Drawing.Color.Gray
        Me.OrdinaPerCliente.Location = New System.Drawing.Point(NumColImponibile, 70)
        Me.OrdinaPerCliente.Name = "OrdinaPerCliente"
        Me.OrdinaPerCliente.Size = New System.Drawing.Size(126, NumColEvaso)
        Me.OrdinaPerCliente.TabIndex = 203
        Me.OrdinaPerCliente.Text = "Ordina per Cliente"
        Me.OrdinaPerCliente.UseVisualStyleBackColor = True
        '
        'OrdinaAFornitore
        '
        Me.OrdinaAFornitore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrdinaAFornitore.AutoSize = True
        Me.OrdinaAFornitore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OrdinaAFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdinaAFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinaAFornitore.ForeColor = System.Drawing.Color.Gray
        Me.OrdinaAFornitore.Location = New System.Drawing.Point(NumColIva, 88)
        Me.OrdinaAFornitore.Name = "OrdinaAFornitore"
        Me.OrdinaAFornitore.Size = New System.Drawing.Size(125, NumColEvaso)
        Me.OrdinaAFornitore.TabIndex = 204
        Me.OrdinaAFornitore.Text = "Ordina a Fornitore"
        Me.OrdinaAFornitore.UseVisualStyleBackColor = True
        '
        'LabelParametriDocumento
        '
        Me.LabelParametriDocumento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelParametriDocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelParametriDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelParametriDocumento.ForeColor = System.Drawing.Color.Gray
        Me.LabelParametriDocumento.Location = New System.Drawing.Point(3, NumColPrezzoTotale)
        Me.LabelParametriDocumento.Name = "LabelParametriDocumento"
        Me.LabelParametriDocumento.Size = New System.Drawing.Size(552, 16)
        Me.LabelParametriDocumento.TabIndex = 214
        Me.LabelParametriDocumento.Text = "Parametri Documento: "
        Me.LabelParametriDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TipoDocumentoFatturaElettronica
        '
        Me.TipoDocumentoFatturaElettronica.BackColor = System.Drawing.Color.White
        Me.TipoDocumentoFatturaElettronica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoFatturaElettronica.Location = New System.Drawing.Point(2, 76)
        Me.TipoDocumentoFatturaElettronica.Name = "TipoDocumentoFatturaElettronica"
        Me.TipoDocumentoFatturaElettronica.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.TipoDocumentoFatturaElettronica.TabIndex = 215
        '
        'TipologiaParametriDocumento
        '
        Me.TipologiaParametriDocumento.BackColor = System.Drawing.Color.White
        Me.TipologiaParametriDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipologiaParametriDocumento.Location = New System.Drawing.Point(94, 69)
        Me.TipologiaParametriDocumento.Name = "TipologiaParametriDocumento"
        Me.TipologiaParametriDocumento.Size = New System.Drawing.Size(125, NumColPulsanteSu)
        Me.TipologiaParametriDocumento.TabIndex = 209
        '
        'CreaCreditoDebito
        '
        Me.CreaCreditoDebito.BackColor = System.Drawing.Color.White
        Me.CreaCreditoDebito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaCreditoDebito.Location = New System.Drawing.Point(94, 47)
        Me.CreaCreditoDebito.Name = "CreaCreditoDebito"
        Me.CreaCreditoDebito.Size = New System.Drawing.Size(125, NumColPulsanteSu)
        Me.CreaCreditoDebito.TabIndex = 207
        '
        'TempoRegistrazione
        '
        Me.TempoRegistrazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TempoRegistrazione.BackColor = System.Drawing.Color.White
        Me.TempoRegistrazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TempoRegistrazione.ForeColor = System.Drawing.Color.Silver
        Me.TempoRegistrazione.Location = New System.Drawing.Point(977, 64)
        Me.TempoRegistrazione.Name = "TempoRegistrazione"
        Me.TempoRegistrazione.Size = New System.Drawing.Size(55, NumColCarica)
        Me.TempoRegistrazione.TabIndex = 241
        Me.TempoRegistrazione.Text = "0.00"
        Me.TempoRegistrazione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.TipoPagamento)
        Me.GroupBox21.Controls.Add(Me.ImpostaDocumentoComePagato)
        Me.GroupBox21.Controls.Add(Me.pagMesiDaPrimaRata)
        Me.GroupBox21.Controls.Add(Me.PagRipartizioneIva)
        Me.GroupBox21.Controls.Add(Me.pagDecorrenzaRate)
        Me.GroupBox21.Controls.Add(Me.pagGiorniDaPrimaRata)
        Me.GroupBox21.Controls.Add(Me.pagGiorniDaFineMese)
        Me.GroupBox21.Controls.Add(Me.pagMesiTraRate)
        Me.GroupBox21.Controls.Add(Me.pagNumeroRate)
        Me.GroupBox21.Controls.Add(Me.pagGiorniTraRate)
        Me.GroupBox21.Enabled = False
        Me.GroupBox21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox21.Location = New System.Drawing.Point(1113, 739)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(228, 145)
        Me.GroupBox21.TabIndex = 242
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Parametri Pagamento"
        Me.GroupBox21.Visible = False
        '
        'TipoPagamento
        '
        Me.TipoPagamento.BackColor = System.Drawing.Color.White
        Me.TipoPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoPagamento.Location = New System.Drawing.Point(NumColPrezzoTotale, 121)
        Me.TipoPagamento.Name = "TipoPagamento"
        Me.TipoPagamento.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.TipoPagamento.TabIndex = 217
        Me.TipoPagamento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImpostaDocumentoComePagato
        '
        Me.ImpostaDocumentoComePagato.AutoSize = True
        Me.ImpostaDocumentoComePagato.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ImpostaDocumentoComePagato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImpostaDocumentoComePagato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImpostaDocumentoComePagato.ForeColor = System.Drawing.Color.Gray
        Me.ImpostaDocumentoComePagato.Location = New System.Drawing.Point(8, 123)
        Me.ImpostaDocumentoComePagato.Name = "ImpostaDocumentoComePagato"
        Me.ImpostaDocumentoComePagato.Size = New System.Drawing.Size(211, NumColEvaso)
        Me.ImpostaDocumentoComePagato.TabIndex = 216
        Me.ImpostaDocumentoComePagato.Text = "Imposta documento come pagato"
        Me.ImpostaDocumentoComePagato.UseVisualStyleBackColor = True
        '
        'pagMesiDaPrimaRata
        '
        Me.pagMesiDaPrimaRata.BackColor = System.Drawing.Color.White
        Me.pagMesiDaPrimaRata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagMesiDaPrimaRata.Location = New System.Drawing.Point(NumColEvaso, 101)
        Me.pagMesiDaPrimaRata.Name = "pagMesiDaPrimaRata"
        Me.pagMesiDaPrimaRata.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.pagMesiDaPrimaRata.TabIndex = 215
        Me.pagMesiDaPrimaRata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PagRipartizioneIva
        '
        Me.PagRipartizioneIva.BackColor = System.Drawing.Color.White
        Me.PagRipartizioneIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagRipartizioneIva.Location = New System.Drawing.Point(122, 101)
        Me.PagRipartizioneIva.Name = "PagRipartizioneIva"
        Me.PagRipartizioneIva.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.PagRipartizioneIva.TabIndex = 214
        Me.PagRipartizioneIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pagDecorrenzaRate
        '
        Me.pagDecorrenzaRate.BackColor = System.Drawing.Color.White
        Me.pagDecorrenzaRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagDecorrenzaRate.Location = New System.Drawing.Point(NumColEvaso, 74)
        Me.pagDecorrenzaRate.Name = "pagDecorrenzaRate"
        Me.pagDecorrenzaRate.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.pagDecorrenzaRate.TabIndex = 213
        Me.pagDecorrenzaRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pagGiorniDaPrimaRata
        '
        Me.pagGiorniDaPrimaRata.BackColor = System.Drawing.Color.White
        Me.pagGiorniDaPrimaRata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagGiorniDaPrimaRata.Location = New System.Drawing.Point(122, 74)
        Me.pagGiorniDaPrimaRata.Name = "pagGiorniDaPrimaRata"
        Me.pagGiorniDaPrimaRata.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.pagGiorniDaPrimaRata.TabIndex = 212
        Me.pagGiorniDaPrimaRata.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pagGiorniDaFineMese
        '
        Me.pagGiorniDaFineMese.BackColor = System.Drawing.Color.White
        Me.pagGiorniDaFineMese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagGiorniDaFineMese.Location = New System.Drawing.Point(NumColEvaso, 47)
        Me.pagGiorniDaFineMese.Name = "pagGiorniDaFineMese"
        Me.pagGiorniDaFineMese.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.pagGiorniDaFineMese.TabIndex = 211
        Me.pagGiorniDaFineMese.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pagMesiTraRate
        '
        Me.pagMesiTraRate.BackColor = System.Drawing.Color.White
        Me.pagMesiTraRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagMesiTraRate.Location = New System.Drawing.Point(122, 47)
        Me.pagMesiTraRate.Name = "pagMesiTraRate"
        Me.pagMesiTraRate.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.pagMesiTraRate.TabIndex = 210
        Me.pagMesiTraRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pagNumeroRate
        '
        Me.pagNumeroRate.BackColor = System.Drawing.Color.White
        Me.pagNumeroRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagNumeroRate.Location = New System.Drawing.Point(NumColEvaso, NumColSeriale)
        Me.pagNumeroRate.Name = "pagNumeroRate"
        Me.pagNumeroRate.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.pagNumeroRate.TabIndex = 209
        Me.pagNumeroRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pagGiorniTraRate
        '
        Me.pagGiorniTraRate.BackColor = System.Drawing.Color.White
        Me.pagGiorniTraRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pagGiorniTraRate.Location = New System.Drawing.Point(122, NumColSeriale)
        Me.pagGiorniTraRate.Name = "pagGiorniTraRate"
        Me.pagGiorniTraRate.Size = New System.Drawing.Size(97, NumColPulsanteSu)
        Me.pagGiorniTraRate.TabIndex = 208
        Me.pagGiorniTraRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'VisualizzaOpzioniDocumento
        '
        Me.VisualizzaOpzioniDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisualizzaOpzioniDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaOpzioniDocumento.Image = CType(resources.GetObject("VisualizzaOpzioniDocumento.Image"), System.Drawing.Image)
        Me.VisualizzaOpzioniDocumento.Location = New System.Drawing.Point(1036, 62)
        Me.VisualizzaOpzioniDocumento.Name = "VisualizzaOpzioniDocumento"
        Me.VisualizzaOpzioniDocumento.Size = New System.Drawing.Size(NumColOrdinaAFornitore, NumColOrdinaAFornitore)
        Me.VisualizzaOpzioniDocumento.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.VisualizzaOpzioniDocumento.TabIndex = 243
        Me.VisualizzaOpzioniDocumento.TabStop = False
        '
        'AbilitaMessaggioFineDocumento
        '
        Me.AbilitaMessaggioFineDocumento.AutoSize = True
        Me.AbilitaMessaggioFineDocumento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaMessaggioFineDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaMessaggioFineDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaMessaggioFineDocumento.ForeColor = System.Drawing.Color.Gray
        Me.AbilitaMessaggioFineDocumento.Location = New System.Drawing.Point(NumColRitenuta, NumColScadenzaLotto)
        Me.AbilitaMessaggioFineDocumento.Name = "AbilitaMessaggioFineDocumento"
        Me.AbilitaMessaggioFineDocumento.Size = New System.Drawing.Size(208, NumColEvaso)
        Me.AbilitaMessaggioFineDocumento.TabIndex = 214
        Me.AbilitaMessaggioFineDocumento.Text = "AbilitaMessaggioFineDocumento"
        Me.AbilitaMessaggioFineDocumento.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.TipoFatturaElettronicaSemplificata)
        Me.GroupBox25.Controls.Add(Me.TipoDocumentoFatturaElettronica)
        Me.GroupBox25.Controls.Add(Me.RegistroIva)
        Me.GroupBox25.Controls.Add(Me.FormatoStampa)
        Me.GroupBox25.Controls.Add(Me.DatiAccompagnatori)
        Me.GroupBox25.Controls.Add(Me.TipologiaParametriDocumento)
        Me.GroupBox25.Controls.Add(Me.AbilitaMessaggioFineDocumento)
        Me.GroupBox25.Controls.Add(Me.CreaCreditoDebito)
        Me.GroupBox25.Enabled = False
        Me.GroupBox25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox25.Location = New System.Drawing.Point(1278, 227)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(228, 145)
        Me.GroupBox25.TabIndex = 249
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "altri parametri documento"
        Me.GroupBox25.Visible = False
        '
        'TipoFatturaElettronicaSemplificata
        '
        Me.TipoFatturaElettronicaSemplificata.AutoSize = True
        Me.TipoFatturaElettronicaSemplificata.BackColor = System.Drawing.SystemColors.Control
        Me.TipoFatturaElettronicaSemplificata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoFatturaElettronicaSemplificata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoFatturaElettronicaSemplificata.ForeColor = System.Drawing.Color.DimGray
        Me.TipoFatturaElettronicaSemplificata.Location = New System.Drawing.Point(NumColRitenuta, 53)
        Me.TipoFatturaElettronicaSemplificata.Name = "TipoFatturaElettronicaSemplificata"
        Me.TipoFatturaElettronicaSemplificata.Size = New System.Drawing.Size(222, NumColEvaso)
        Me.TipoFatturaElettronicaSemplificata.TabIndex = 249
        Me.TipoFatturaElettronicaSemplificata.Text = "TipoFatturaElettronicaSemplificata"
        Me.TipoFatturaElettronicaSemplificata.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TipoFatturaElettronicaSemplificata.UseVisualStyleBackColor = False
        Me.TipoFatturaElettronicaSemplificata.Visible = False
        '
        'RegistroIva
        '
        Me.RegistroIva.BackColor = System.Drawing.Color.White
        Me.RegistroIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistroIva.Location = New System.Drawing.Point(2, 116)
        Me.RegistroIva.Name = "RegistroIva"
        Me.RegistroIva.Size = New System.Drawing.Size(86, NumColPulsanteSu)
        Me.RegistroIva.TabIndex = 217
        '
        'FormatoStampa
        '
        Me.FormatoStampa.BackColor = System.Drawing.Color.White
        Me.FormatoStampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatoStampa.Location = New System.Drawing.Point(94, 116)
        Me.FormatoStampa.Name = "FormatoStampa"
        Me.FormatoStampa.Size = New System.Drawing.Size(125, NumColPulsanteSu)
        Me.FormatoStampa.TabIndex = 216
        '
        'DatiAccompagnatori
        '
        Me.DatiAccompagnatori.AutoSize = True
        Me.DatiAccompagnatori.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DatiAccompagnatori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DatiAccompagnatori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatiAccompagnatori.ForeColor = System.Drawing.Color.Gray
        Me.DatiAccompagnatori.Location = New System.Drawing.Point(82, 97)
        Me.DatiAccompagnatori.Name = "DatiAccompagnatori"
        Me.DatiAccompagnatori.Size = New System.Drawing.Size(137, NumColEvaso)
        Me.DatiAccompagnatori.TabIndex = 215
        Me.DatiAccompagnatori.Text = "DatiAccompagnatori"
        Me.DatiAccompagnatori.UseVisualStyleBackColor = True
        '
        'LabelImportoDescrizioneIncasso
        '
        Me.LabelImportoDescrizioneIncasso.BackColor = System.Drawing.Color.White
        Me.LabelImportoDescrizioneIncasso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelImportoDescrizioneIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImportoDescrizioneIncasso.ForeColor = System.Drawing.Color.Silver
        Me.LabelImportoDescrizioneIncasso.Location = New System.Drawing.Point(6, NumColArticolo)
        Me.LabelImportoDescrizioneIncasso.Name = "LabelImportoDescrizioneIncasso"
        Me.LabelImportoDescrizioneIncasso.Size = New System.Drawing.Size(139, NumColOrdinaAFornitore)
        Me.LabelImportoDescrizioneIncasso.TabIndex = 174
        Me.LabelImportoDescrizioneIncasso.Text = "Descrizione spese d'incasso"
        '
        'LabelModalitaPrezzi
        '
        Me.LabelModalitaPrezzi.AutoSize = True
        Me.LabelModalitaPrezzi.BackColor = System.Drawing.Color.White
        Me.LabelModalitaPrezzi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelModalitaPrezzi.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelModalitaPrezzi.Location = New System.Drawing.Point(71, NumColNumeroLotto)
        Me.LabelModalitaPrezzi.Name = "LabelModalitaPrezzi"
        Me.LabelModalitaPrezzi.Size = New System.Drawing.Size(90, NumColCarica)
        Me.LabelModalitaPrezzi.TabIndex = 252
        Me.LabelModalitaPrezzi.Text = """IVA INCLUSA"""
        Me.LabelModalitaPrezzi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.BackColor = System.Drawing.Color.White
        Me.Label95.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.Silver
        Me.Label95.Location = New System.Drawing.Point(3, NumColScadenzaLotto)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(69, NumColCarica)
        Me.Label95.TabIndex = 253
        Me.Label95.Text = "Tipo Prezzi:"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.Color.White
        Me.Label96.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Silver
        Me.Label96.Location = New System.Drawing.Point(3, NumColRitenuta)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(66, NumColCarica)
        Me.Label96.TabIndex = 256
        Me.Label96.Text = "Esigib. iva:"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label96.Visible = False
        '
        'LabelEsigibilitaIva
        '
        Me.LabelEsigibilitaIva.AutoSize = True
        Me.LabelEsigibilitaIva.BackColor = System.Drawing.Color.White
        Me.LabelEsigibilitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEsigibilitaIva.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelEsigibilitaIva.Location = New System.Drawing.Point(71, NumColRitenuta)
        Me.LabelEsigibilitaIva.Name = "LabelEsigibilitaIva"
        Me.LabelEsigibilitaIva.Size = New System.Drawing.Size(87, NumColCarica)
        Me.LabelEsigibilitaIva.TabIndex = 257
        Me.LabelEsigibilitaIva.Text = """IMMEDIATA""  "
        Me.LabelEsigibilitaIva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelEsigibilitaIva.Visible = False
        '
        'VisualizzaMagazziniInRighe
        '
        Me.VisualizzaMagazziniInRighe.Appearance = System.Windows.Forms.Appearance.Button
        Me.VisualizzaMagazziniInRighe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaMagazziniInRighe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaMagazziniInRighe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VisualizzaMagazziniInRighe.Location = New System.Drawing.Point(166, NumColIva)
        Me.VisualizzaMagazziniInRighe.Name = "VisualizzaMagazziniInRighe"
        Me.VisualizzaMagazziniInRighe.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.VisualizzaMagazziniInRighe.TabIndex = 201
        Me.VisualizzaMagazziniInRighe.TabStop = False
        Me.VisualizzaMagazziniInRighe.Text = "..."
        Me.VisualizzaMagazziniInRighe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.VisualizzaMagazziniInRighe.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.NettoDaPagare)
        Me.GroupBox26.Controls.Add(Me.TotaleImponibile)
        Me.GroupBox26.Controls.Add(Me.TotaleDocumento)
        Me.GroupBox26.Controls.Add(Me.Label29)
        Me.GroupBox26.Controls.Add(Me.TotaleIva)
        Me.GroupBox26.Controls.Add(Me.Label51)
        Me.GroupBox26.Controls.Add(Me.Label52)
        Me.GroupBox26.Controls.Add(Me.Label28)
        Me.GroupBox26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.Location = New System.Drawing.Point(276, 1032)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(221, 101)
        Me.GroupBox26.TabIndex = 265
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Totali old"
        Me.GroupBox26.Visible = False
        '
        'VisualizzaLotti
        '
        Me.VisualizzaLotti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisualizzaLotti.Appearance = System.Windows.Forms.Appearance.Button
        Me.VisualizzaLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaLotti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaLotti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VisualizzaLotti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VisualizzaLotti.Location = New System.Drawing.Point(1, 51)
        Me.VisualizzaLotti.Name = "VisualizzaLotti"
        Me.VisualizzaLotti.Size = New System.Drawing.Size(190, NumColNumeroLotto)
        Me.VisualizzaLotti.TabIndex = 267
        Me.VisualizzaLotti.TabStop = False
        Me.VisualizzaLotti.Text = "Lotti"
        Me.VisualizzaLotti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.VisualizzaLotti.UseVisualStyleBackColor = True
        '
        'TimerArticoloNonDisponibile
        '
        Me.TimerArticoloNonDisponibile.Interval = 3000
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Indietro, Me.Avanti, Me.Allegati, Me.SalvaDocumento, Me.CancellaDocumento, Me.NuovoDocumento, Me.Stampa, Me.Esporta, Me.TrasformaDocumento, Me.UtilityToolStripMenuItem, Me.QRCode, Me.InviaFatturaElettronica, Me.Etichette})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 279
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
        'Allegati
        '
        Me.Allegati.AutoSize = False
        Me.Allegati.Enabled = False
        Me.Allegati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Allegati.ForeColor = System.Drawing.Color.Black
        Me.Allegati.Image = CType(resources.GetObject("Allegati.Image"), System.Drawing.Image)
        Me.Allegati.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Allegati.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Allegati.Name = "Allegati"
        Me.Allegati.Size = New System.Drawing.Size(80, 50)
        Me.Allegati.Text = "Allegati ..."
        Me.Allegati.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Allegati.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SalvaDocumento
        '
        Me.SalvaDocumento.AutoSize = False
        Me.SalvaDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalvaDocumento.ForeColor = System.Drawing.Color.Black
        Me.SalvaDocumento.Image = CType(resources.GetObject("SalvaDocumento.Image"), System.Drawing.Image)
        Me.SalvaDocumento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SalvaDocumento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalvaDocumento.Name = "SalvaDocumento"
        Me.SalvaDocumento.Size = New System.Drawing.Size(80, 50)
        Me.SalvaDocumento.Text = "Crea"
        Me.SalvaDocumento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalvaDocumento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CancellaDocumento
        '
        Me.CancellaDocumento.AutoSize = False
        Me.CancellaDocumento.Enabled = False
        Me.CancellaDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaDocumento.ForeColor = System.Drawing.Color.Black
        Me.CancellaDocumento.Image = CType(resources.GetObject("CancellaDocumento.Image"), System.Drawing.Image)
        Me.CancellaDocumento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancellaDocumento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CancellaDocumento.Name = "CancellaDocumento"
        Me.CancellaDocumento.Size = New System.Drawing.Size(80, 50)
        Me.CancellaDocumento.Text = "Cancella"
        Me.CancellaDocumento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancellaDocumento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        'Stampa
        '
        Me.Stampa.AutoSize = False
        Me.Stampa.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StampaDirettaDocumento, Me.StampaDocumento, Me.VisualizzaAnteprima, Me.ToolStripMenuItem1, Me.OpzioniStampaDocumentoToolStripMenuItem, Me.ToolStripMenuItem5, Me.StampaFoglioAdesivoPerPaccoToolStripMenuItem})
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
        'StampaDirettaDocumento
        '
        Me.StampaDirettaDocumento.Enabled = False
        Me.StampaDirettaDocumento.Name = "StampaDirettaDocumento"
        Me.StampaDirettaDocumento.Size = New System.Drawing.Size(245, NumColPulsanteGiu)
        Me.StampaDirettaDocumento.Text = "Documento"
        '
        'StampaDocumento
        '
        Me.StampaDocumento.Enabled = False
        Me.StampaDocumento.Name = "StampaDocumento"
        Me.StampaDocumento.Size = New System.Drawing.Size(245, NumColPulsanteGiu)
        Me.StampaDocumento.Text = "Anteprima di Stampa"
        '
        'VisualizzaAnteprima
        '
        Me.VisualizzaAnteprima.Enabled = False
        Me.VisualizzaAnteprima.Name = "VisualizzaAnteprima"
        Me.VisualizzaAnteprima.Size = New System.Drawing.Size(245, NumColPulsanteGiu)
        Me.VisualizzaAnteprima.Text = "Visualizza Anteprima di Stampa"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(242, 6)
        '
        'OpzioniStampaDocumentoToolStripMenuItem
        '
        Me.OpzioniStampaDocumentoToolStripMenuItem.Name = "OpzioniStampaDocumentoToolStripMenuItem"
        Me.OpzioniStampaDocumentoToolStripMenuItem.Size = New System.Drawing.Size(245, NumColPulsanteGiu)
        Me.OpzioniStampaDocumentoToolStripMenuItem.Text = "Opzioni di Stampa"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(242, 6)
        '
        'StampaFoglioAdesivoPerPaccoToolStripMenuItem
        '
        Me.StampaFoglioAdesivoPerPaccoToolStripMenuItem.Enabled = False
        Me.StampaFoglioAdesivoPerPaccoToolStripMenuItem.Name = "StampaFoglioAdesivoPerPaccoToolStripMenuItem"
        Me.StampaFoglioAdesivoPerPaccoToolStripMenuItem.Size = New System.Drawing.Size(245, NumColPulsanteGiu)
        Me.StampaFoglioAdesivoPerPaccoToolStripMenuItem.Text = "Etichetta per spedizione pacco"
        '
        'Esporta
        '
        Me.Esporta.AutoSize = False
        Me.Esporta.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StampaPdf, Me.InviaEmail})
        Me.Esporta.Enabled = False
        Me.Esporta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Esporta.ForeColor = System.Drawing.Color.Black
        Me.Esporta.Image = CType(resources.GetObject("Esporta.Image"), System.Drawing.Image)
        Me.Esporta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Esporta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Esporta.Name = "Esporta"
        Me.Esporta.Size = New System.Drawing.Size(80, 50)
        Me.Esporta.Text = "PDF / Email"
        Me.Esporta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Esporta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StampaPdf
        '
        Me.StampaPdf.Name = "StampaPdf"
        Me.StampaPdf.Size = New System.Drawing.Size(106, NumColPulsanteGiu)
        Me.StampaPdf.Text = "PDF"
        '
        'InviaEmail
        '
        Me.InviaEmail.Name = "InviaEmail"
        Me.InviaEmail.Size = New System.Drawing.Size(106, NumColPulsanteGiu)
        Me.InviaEmail.Text = "Email"
        '
        'TrasformaDocumento
        '
        Me.TrasformaDocumento.AutoSize = False
        Me.TrasformaDocumento.Enabled = False
        Me.TrasformaDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrasformaDocumento.ForeColor = System.Drawing.Color.Black
        Me.TrasformaDocumento.Image = CType(resources.GetObject("TrasformaDocumento.Image"), System.Drawing.Image)
        Me.TrasformaDocumento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TrasformaDocumento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TrasformaDocumento.Name = "TrasformaDocumento"
        Me.TrasformaDocumento.Size = New System.Drawing.Size(90, 50)
        Me.TrasformaDocumento.Text = "Genera Doc."
        Me.TrasformaDocumento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TrasformaDocumento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'UtilityToolStripMenuItem
        '
        Me.UtilityToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.UtilityToolStripMenuItem.AutoSize = False
    End Sub

End Class
