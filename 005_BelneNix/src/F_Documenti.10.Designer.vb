Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'GroupBoxCommessa
        '
        Me.GroupBoxCommessa.Location = New System.Drawing.Point(111, 103)
        Me.GroupBoxCommessa.Name = "GroupBoxCommessa"
        Me.GroupBoxCommessa.Size = New System.Drawing.Size(381, 169)
        Me.GroupBoxCommessa.TabIndex = 348
        Me.GroupBoxCommessa.TabStop = False
        Me.GroupBoxCommessa.Visible = False
        '
        'LabelCodiceCommessa
        '
        Me.LabelCodiceCommessa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceCommessa.BackColor = System.Drawing.Color.White
        Me.LabelCodiceCommessa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceCommessa.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCodiceCommessa.Location = New System.Drawing.Point(4, NumColEnasarco)
        Me.LabelCodiceCommessa.Name = "LabelCodiceCommessa"
        Me.LabelCodiceCommessa.Size = New System.Drawing.Size(72, NumColOrdinaAFornitore)
        Me.LabelCodiceCommessa.TabIndex = 356
        Me.LabelCodiceCommessa.Text = "Codice ..."
        '
        'LabelAnnotazioniCommessa
        '
        Me.LabelAnnotazioniCommessa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAnnotazioniCommessa.BackColor = System.Drawing.Color.White
        Me.LabelAnnotazioniCommessa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAnnotazioniCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnnotazioniCommessa.ForeColor = System.Drawing.Color.LightGray
        Me.LabelAnnotazioniCommessa.Location = New System.Drawing.Point(4, 58)
        Me.LabelAnnotazioniCommessa.Name = "LabelAnnotazioniCommessa"
        Me.LabelAnnotazioniCommessa.Size = New System.Drawing.Size(371, 104)
        Me.LabelAnnotazioniCommessa.TabIndex = 357
        Me.LabelAnnotazioniCommessa.Text = "Annotazioni ..."
        '
        'GroupBoxDatiAggiuntiviParametriPagamento
        '
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Controls.Add(Me.GroupBox43)
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Controls.Add(Me.GroupBox44)
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Controls.Add(Me.GroupBox45)
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Controls.Add(Me.GroupBox46)
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Location = New System.Drawing.Point(1297, 59)
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Name = "GroupBoxDatiAggiuntiviParametriPagamento"
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Size = New System.Drawing.Size(418, 135)
        Me.GroupBoxDatiAggiuntiviParametriPagamento.TabIndex = 349
        Me.GroupBoxDatiAggiuntiviParametriPagamento.TabStop = False
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Text = "GroupBoxDatiAggiuntiviParametriPagamento"
        Me.GroupBoxDatiAggiuntiviParametriPagamento.Visible = False
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.Label8)
        Me.GroupBox43.Controls.Add(Me.GiorniPosticipaDicembre)
        Me.GroupBox43.Controls.Add(Me.Label10)
        Me.GroupBox43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox43.Location = New System.Drawing.Point(274, 74)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(128, 49)
        Me.GroupBox43.TabIndex = 286
        Me.GroupBox43.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label8.Location = New System.Drawing.Point(5, NumColPulsanteGiu)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(NumColPrezzoTotale, NumColCarica)
        Me.Label8.TabIndex = NumColCodiceMagazzino
        Me.Label8.Text = ":"
        '
        'GiorniPosticipaDicembre
        '
        Me.GiorniPosticipaDicembre.BackColor = System.Drawing.Color.White
        Me.GiorniPosticipaDicembre.Enabled = False
        Me.GiorniPosticipaDicembre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GiorniPosticipaDicembre.Location = New System.Drawing.Point(NumColOrdinaAFornitore, NumColEvaso)
        Me.GiorniPosticipaDicembre.MaxLength = 255
        Me.GiorniPosticipaDicembre.Name = "GiorniPosticipaDicembre"
        Me.GiorniPosticipaDicembre.Size = New System.Drawing.Size(46, NumColPulsanteSu)
        Me.GiorniPosticipaDicembre.TabIndex = NumColIva
        Me.GiorniPosticipaDicembre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Enabled = False
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(70, NumColPulsanteSu)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, NumColCarica)
        Me.Label10.TabIndex = NumColIvato
        Me.Label10.Text = "giorni"
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.RateDiDicembre)
        Me.GroupBox44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox44.Location = New System.Drawing.Point(NumColScarica, 74)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(257, 49)
        Me.GroupBox44.TabIndex = 285
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "Rata di dicembre"
        '
        'RateDiDicembre
        '
        Me.RateDiDicembre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RateDiDicembre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RateDiDicembre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateDiDicembre.FormattingEnabled = True
        Me.RateDiDicembre.Items.AddRange(New Object() {"", "Posticipa di", "Posticipa a gennaio", "Salta"})
        Me.RateDiDicembre.Location = New System.Drawing.Point(7, NumColOrdinaAFornitore)
        Me.RateDiDicembre.Name = "RateDiDicembre"
        Me.RateDiDicembre.Size = New System.Drawing.Size(244, NumColImponibile)
        Me.RateDiDicembre.TabIndex = NumColAltriDati
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.Label14)
        Me.GroupBox45.Controls.Add(Me.GiorniPosticipaAgosto)
        Me.GroupBox45.Controls.Add(Me.Label16)
        Me.GroupBox45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox45.Location = New System.Drawing.Point(274, NumColPulsanteGiu)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(128, 49)
        Me.GroupBox45.TabIndex = 284
        Me.GroupBox45.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label14.Location = New System.Drawing.Point(5, NumColPulsanteGiu)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(NumColPrezzoTotale, NumColCarica)
        Me.Label14.TabIndex = NumColCodiceMagazzino
        Me.Label14.Text = ":"
        '
        'GiorniPosticipaAgosto
        '
        Me.GiorniPosticipaAgosto.BackColor = System.Drawing.Color.White
        Me.GiorniPosticipaAgosto.Enabled = False
        Me.GiorniPosticipaAgosto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GiorniPosticipaAgosto.Location = New System.Drawing.Point(NumColOrdinaAFornitore, NumColEvaso)
        Me.GiorniPosticipaAgosto.MaxLength = 255
        Me.GiorniPosticipaAgosto.Name = "GiorniPosticipaAgosto"
        Me.GiorniPosticipaAgosto.Size = New System.Drawing.Size(46, NumColPulsanteSu)
        Me.GiorniPosticipaAgosto.TabIndex = NumColIva
        Me.GiorniPosticipaAgosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Enabled = False
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(70, NumColPulsanteSu)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, NumColCarica)
        Me.Label16.TabIndex = NumColIvato
        Me.Label16.Text = "giorni"
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.RateDiAgosto)
        Me.GroupBox46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox46.Location = New System.Drawing.Point(NumColScarica, NumColImponibile)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(257, 49)
        Me.GroupBox46.TabIndex = 283
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Text = "Rata di agosto"
        '
        'RateDiAgosto
        '
        Me.RateDiAgosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RateDiAgosto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RateDiAgosto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateDiAgosto.FormattingEnabled = True
        Me.RateDiAgosto.Items.AddRange(New Object() {"", "Posticipa di", "Posticipa a settembre", "Salta"})
        Me.RateDiAgosto.Location = New System.Drawing.Point(7, NumColOrdinaAFornitore)
        Me.RateDiAgosto.Name = "RateDiAgosto"
        Me.RateDiAgosto.Size = New System.Drawing.Size(244, NumColImponibile)
        Me.RateDiAgosto.TabIndex = NumColScadenzaLotto
        '
        'TimerAggiornamentoAnagraficaTramiteWebService
        '
        Me.TimerAggiornamentoAnagraficaTramiteWebService.Interval = 3000
        '
        'GroupBoxIntestatarioFatturaSemplificata
        '
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.SiglaNazioneFatturaSemplificata)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.PredefinitoCodiceFiscale)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.PredefinitoPartitaIva)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.Label40)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.PartitaIvaFatturaSemplificata)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.Label39)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.PECFatturaSemplificata)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.CodiceUfficioFatturaSemplificata)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.Label38)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.CodiceClienteFatturaSemplificata)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.RagioneSocialeClienteFatturaSemplificata)
        Me.GroupBoxIntestatarioFatturaSemplificata.Controls.Add(Me.CodiceFiscaleFatturaSemplificata)
        Me.GroupBoxIntestatarioFatturaSemplificata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxIntestatarioFatturaSemplificata.Location = New System.Drawing.Point(4, 102)
        Me.GroupBoxIntestatarioFatturaSemplificata.Name = "GroupBoxIntestatarioFatturaSemplificata"
        Me.GroupBoxIntestatarioFatturaSemplificata.Size = New System.Drawing.Size(488, 168)
        Me.GroupBoxIntestatarioFatturaSemplificata.TabIndex = 350
        Me.GroupBoxIntestatarioFatturaSemplificata.TabStop = False
        Me.GroupBoxIntestatarioFatturaSemplificata.Visible = False
        '
        'SiglaNazioneFatturaSemplificata
        '
        Me.SiglaNazioneFatturaSemplificata.BackColor = System.Drawing.Color.White
        Me.SiglaNazioneFatturaSemplificata.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SiglaNazioneFatturaSemplificata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SiglaNazioneFatturaSemplificata.Location = New System.Drawing.Point(4, 54)
        Me.SiglaNazioneFatturaSemplificata.MaxLength = 2
        Me.SiglaNazioneFatturaSemplificata.Name = "SiglaNazioneFatturaSemplificata"
        Me.SiglaNazioneFatturaSemplificata.Size = New System.Drawing.Size(37, NumColPulsanteSu)
        Me.SiglaNazioneFatturaSemplificata.TabIndex = 362
        Me.SiglaNazioneFatturaSemplificata.TabStop = False
        Me.SiglaNazioneFatturaSemplificata.Text = "IT"
        '
        'PredefinitoCodiceFiscale
        '
        Me.PredefinitoCodiceFiscale.AutoSize = True
        Me.PredefinitoCodiceFiscale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoCodiceFiscale.Location = New System.Drawing.Point(428, 100)
        Me.PredefinitoCodiceFiscale.Name = "PredefinitoCodiceFiscale"
        Me.PredefinitoCodiceFiscale.Size = New System.Drawing.Size(54, NumColEvaso)
        Me.PredefinitoCodiceFiscale.TabIndex = 361
        Me.PredefinitoCodiceFiscale.Text = "Pred."
        Me.PredefinitoCodiceFiscale.UseVisualStyleBackColor = True
        '
        'PredefinitoPartitaIva
        '
        Me.PredefinitoPartitaIva.AutoSize = True
        Me.PredefinitoPartitaIva.Checked = True
        Me.PredefinitoPartitaIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoPartitaIva.Location = New System.Drawing.Point(428, 55)
        Me.PredefinitoPartitaIva.Name = "PredefinitoPartitaIva"
        Me.PredefinitoPartitaIva.Size = New System.Drawing.Size(54, NumColEvaso)
        Me.PredefinitoPartitaIva.TabIndex = 360
        Me.PredefinitoPartitaIva.TabStop = True
        Me.PredefinitoPartitaIva.Text = "Pred."
        Me.PredefinitoPartitaIva.UseVisualStyleBackColor = True
        '
        'Label40
        '
        Me.Label40.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Gray
        Me.Label40.Location = New System.Drawing.Point(3, 80)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(480, 16)
        Me.Label40.TabIndex = 359
        Me.Label40.Text = "Codice Fiscale"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PartitaIvaFatturaSemplificata
        '
        Me.PartitaIvaFatturaSemplificata.BackColor = System.Drawing.Color.White
        Me.PartitaIvaFatturaSemplificata.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PartitaIvaFatturaSemplificata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIvaFatturaSemplificata.Location = New System.Drawing.Point(42, 54)
        Me.PartitaIvaFatturaSemplificata.MaxLength = NumColIvato
        Me.PartitaIvaFatturaSemplificata.Name = "PartitaIvaFatturaSemplificata"
        Me.PartitaIvaFatturaSemplificata.Size = New System.Drawing.Size(381, NumColPulsanteSu)
        Me.PartitaIvaFatturaSemplificata.TabIndex = 0
        '
        'Label39
        '
        Me.Label39.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Gray
        Me.Label39.Location = New System.Drawing.Point(4, 125)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(480, 16)
        Me.Label39.TabIndex = 356
        Me.Label39.Text = "Codice Sdi / PEC"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PECFatturaSemplificata
        '
        Me.PECFatturaSemplificata.BackColor = System.Drawing.SystemColors.Info
        Me.PECFatturaSemplificata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PECFatturaSemplificata.Location = New System.Drawing.Point(71, 143)
        Me.PECFatturaSemplificata.MaxLength = 100
        Me.PECFatturaSemplificata.Name = "PECFatturaSemplificata"
        Me.PECFatturaSemplificata.Size = New System.Drawing.Size(412, NumColPulsanteSu)
        Me.PECFatturaSemplificata.TabIndex = 3
        '
        'CodiceUfficioFatturaSemplificata
        '
        Me.CodiceUfficioFatturaSemplificata.BackColor = System.Drawing.SystemColors.Info
        Me.CodiceUfficioFatturaSemplificata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceUfficioFatturaSemplificata.Location = New System.Drawing.Point(3, 143)
        Me.CodiceUfficioFatturaSemplificata.MaxLength = 7
        Me.CodiceUfficioFatturaSemplificata.Name = "CodiceUfficioFatturaSemplificata"
        Me.CodiceUfficioFatturaSemplificata.Size = New System.Drawing.Size(67, NumColPulsanteSu)
        Me.CodiceUfficioFatturaSemplificata.TabIndex = 2
        Me.CodiceUfficioFatturaSemplificata.Text = "0000000"
        '
        'Label38
        '
        Me.Label38.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Gray
        Me.Label38.Location = New System.Drawing.Point(3, 36)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(480, 16)
        Me.Label38.TabIndex = 353
        Me.Label38.Text = "Partita Iva"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CodiceClienteFatturaSemplificata
        '
        Me.CodiceClienteFatturaSemplificata.BackColor = System.Drawing.SystemColors.Info
        Me.CodiceClienteFatturaSemplificata.Enabled = False
        Me.CodiceClienteFatturaSemplificata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceClienteFatturaSemplificata.ForeColor = System.Drawing.Color.Black
        Me.CodiceClienteFatturaSemplificata.Location = New System.Drawing.Point(4, NumColRitenuta)
        Me.CodiceClienteFatturaSemplificata.MaxLength = 255
        Me.CodiceClienteFatturaSemplificata.Name = "CodiceClienteFatturaSemplificata"
        Me.CodiceClienteFatturaSemplificata.Size = New System.Drawing.Size(115, NumColPulsanteSu)
        Me.CodiceClienteFatturaSemplificata.TabIndex = 352
        Me.CodiceClienteFatturaSemplificata.Text = "CLIGEN"
        '
        'RagioneSocialeClienteFatturaSemplificata
        '
        Me.RagioneSocialeClienteFatturaSemplificata.BackColor = System.Drawing.SystemColors.Info
        Me.RagioneSocialeClienteFatturaSemplificata.Enabled = False
        Me.RagioneSocialeClienteFatturaSemplificata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeClienteFatturaSemplificata.ForeColor = System.Drawing.Color.Black
        Me.RagioneSocialeClienteFatturaSemplificata.Location = New System.Drawing.Point(120, NumColRitenuta)
        Me.RagioneSocialeClienteFatturaSemplificata.MaxLength = 255
        Me.RagioneSocialeClienteFatturaSemplificata.Name = "RagioneSocialeClienteFatturaSemplificata"
        Me.RagioneSocialeClienteFatturaSemplificata.Size = New System.Drawing.Size(364, NumColPulsanteSu)
        Me.RagioneSocialeClienteFatturaSemplificata.TabIndex = 351
        Me.RagioneSocialeClienteFatturaSemplificata.Text = "CLIENTE GENERICO"
        '
        'CodiceFiscaleFatturaSemplificata
        '
        Me.CodiceFiscaleFatturaSemplificata.BackColor = System.Drawing.Color.White
        Me.CodiceFiscaleFatturaSemplificata.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CodiceFiscaleFatturaSemplificata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFiscaleFatturaSemplificata.Location = New System.Drawing.Point(4, 98)
        Me.CodiceFiscaleFatturaSemplificata.MaxLength = NumColIvato
        Me.CodiceFiscaleFatturaSemplificata.Name = "CodiceFiscaleFatturaSemplificata"
        Me.CodiceFiscaleFatturaSemplificata.Size = New System.Drawing.Size(419, NumColPulsanteSu)
        Me.CodiceFiscaleFatturaSemplificata.TabIndex = 1
        '
        'GroupBoxAltriDati
        '
        Me.GroupBoxAltriDati.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxAltriDati.Controls.Add(Me.Label57)
        Me.GroupBoxAltriDati.Controls.Add(Me.GrigliaAltriDati)
        Me.GroupBoxAltriDati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAltriDati.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxAltriDati.Location = New System.Drawing.Point(NumColPrezzoTotale, 392)
        Me.GroupBoxAltriDati.Name = "GroupBoxAltriDati"
        Me.GroupBoxAltriDati.Size = New System.Drawing.Size(1034, 159)
        Me.GroupBoxAltriDati.TabIndex = 569
        Me.GroupBoxAltriDati.TabStop = False
        Me.GroupBoxAltriDati.Visible = False
        '
        'Label57
        '
        Me.Label57.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Gray
        Me.Label57.Location = New System.Drawing.Point(3, NumColPrezzoTotale)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(1028, 16)
        Me.Label57.TabIndex = 339
        Me.Label57.Text = "Altri Dati Gestionali"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrigliaAltriDati
        '
        Me.GrigliaAltriDati.AllowUserToAddRows = False
        Me.GrigliaAltriDati.AllowUserToDeleteRows = False
        Me.GrigliaAltriDati.AllowUserToResizeColumns = False
        Me.GrigliaAltriDati.AllowUserToResizeRows = False
        Me.GrigliaAltriDati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaAltriDati.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaAltriDati.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaAltriDati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaAltriDati.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaAltriDati.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaAltriDati.Location = New System.Drawing.Point(5, NumColScadenzaLotto)
        Me.GrigliaAltriDati.MultiSelect = False
        Me.GrigliaAltriDati.Name = "GrigliaAltriDati"
        Me.GrigliaAltriDati.RowHeadersVisible = False
        Me.GrigliaAltriDati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaAltriDati.Size = New System.Drawing.Size(1024, 125)
        Me.GrigliaAltriDati.TabIndex = 1
        Me.GrigliaAltriDati.TabStop = False
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.DescrizioneSottraiAggiungi)
        Me.GroupBox48.Controls.Add(Me.ImportoSottraiAggiungi)
        Me.GroupBox48.Controls.Add(Me.TipoSottraiAggiungi)
        Me.GroupBox48.Location = New System.Drawing.Point(NumColPrezzoTotale, 698)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(339, 45)
        Me.GroupBox48.TabIndex = 570
        Me.GroupBox48.TabStop = False
        Me.GroupBox48.Text = "GroupBox48"
        Me.GroupBox48.Visible = False
        '
        'CreatoDa
        '
        Me.CreatoDa.BackColor = System.Drawing.Color.White
        Me.CreatoDa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CreatoDa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreatoDa.Location = New System.Drawing.Point(843, 3)
        Me.CreatoDa.MaxLength = NumColIvato
        Me.CreatoDa.Name = "CreatoDa"
        Me.CreatoDa.Size = New System.Drawing.Size(103, NumColPulsanteSu)
        Me.CreatoDa.TabIndex = 571
        Me.CreatoDa.Visible = False
        '
        'Righe
        '
        Me.Righe.AllowUserToDeleteRows = False
        Me.Righe.AllowUserToResizeRows = False
        Me.Righe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Righe.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.Righe.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Righe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Righe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Righe.DefaultCellStyle = DataGridViewCellStyle8
        Me.Righe.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Righe.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Righe.Location = New System.Drawing.Point(4, 272)
        Me.Righe.Name = "Righe"
        Me.Righe.RowHeadersVisible = False
        Me.Righe.Size = New System.Drawing.Size(1051, 280)
        Me.Righe.TabIndex = 0
        '
        'F_Documenti
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.CreatoDa)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.TempoRegistrazione)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox25)
        Me.Controls.Add(Me.GroupBox48)
        Me.Controls.Add(Me.GroupBoxAltriDati)
        Me.Controls.Add(Me.GroupBoxDatiAggiuntiviParametriPagamento)
        Me.Controls.Add(Me.LinkLabelChiudiAnteprimaDocumento)
        Me.Controls.Add(Me.PanelOFT)
        Me.Controls.Add(Me.GroupBoxNoteDocumento)
        Me.Controls.Add(Me.GroupBoxDatiAccompagnatori)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.GroupBoxArticoli)
        Me.Controls.Add(Me.ComboPrezziIvaInclusa)
        Me.Controls.Add(Me.GroupBoxListinoInUso)
        Me.Controls.Add(Me.VisualizzaOpzioniDocumento)
        Me.Controls.Add(Me.TabControlVarie)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.TabControlTotali)
        Me.Controls.Add(Me.Viewer1)
        Me.Controls.Add(Me.GroupBox26)
        Me.Controls.Add(Me.ReimpostaLarghezzaColonne)
        Me.Controls.Add(Me.GroupBoxParametriDocumento)
        Me.Controls.Add(Me.GroupBox21)
        Me.Controls.Add(Me.LabelPrezzoUnitario)
        Me.Controls.Add(Me.IvaInclusa)
        Me.Controls.Add(Me.ModelloX)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBoxRiferimento)
        Me.Controls.Add(Me.GrigliaIvaDocumento)
        Me.Controls.Add(Me.GroupBoxBloccaDocumento)
        Me.Controls.Add(Me.GroupBoxTrasformaIn)
        Me.Controls.Add(Me.TabBancaPagamento)
        Me.Controls.Add(Me.Righe)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox31)
        Me.Controls.Add(Me.GroupBox36)
        Me.Controls.Add(Me.GroupBox35)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox37)
        Me.Controls.Add(Me.GroupBox38)
        Me.Controls.Add(Me.GroupBoxIntestatarioFatturaSemplificata)
        Me.Controls.Add(Me.GroupBoxIntestatario)
        Me.Controls.Add(Me.GroupBox39)
        Me.Controls.Add(Me.GroupBoxCommessa)
        Me.Controls.Add(Me.GroupBoxDestinazione)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_Documenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Documento"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBoxRiferimento.ResumeLayout(False)
        Me.GroupBoxRiferimento.PerformLayout()
        CType(Me.InformazioniRiferimento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBancaPagamento.ResumeLayout(False)
        Me.TabPagePagamento.ResumeLayout(False)
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.ResumeLayout(False)
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.PerformLayout()
        Me.GroupBoxVuotoPagamenti.ResumeLayout(False)
        Me.GroupBoxVuotoPagamenti.PerformLayout()
        Me.PanelInserimentoManualeScadenze.ResumeLayout(False)
        Me.PanelInserimentoManualeScadenze.PerformLayout()
        CType(Me.ImmagineChiudiParametriDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineApriParametriDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaScadenze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAgente.ResumeLayout(False)
        Me.GroupBoxAgente.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.InformazioniScontoNettoDaPagare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageRiferimenti.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.GrigliaRiferimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabPageFatturazioneElettronica.ResumeLayout(False)
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox47.PerformLayout()
        Me.GroupBoxAltriDatiGestionali.ResumeLayout(False)
        Me.GroupBoxAltriDatiGestionali.PerformLayout()
        Me.GroupBoxBancaCliente.ResumeLayout(False)
        Me.GroupBoxBancaCliente.PerformLayout()
        Me.GroupBoxBancaPropria.ResumeLayout(False)
        Me.GroupBoxBancaPropria.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabControlTotali.ResumeLayout(False)
        Me.TabPageImporti.ResumeLayout(False)
        CType(Me.GrigliaTotaliImporti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageQuantita.ResumeLayout(False)
        CType(Me.GrigliaTotaliQuantita, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTrasformaIn.ResumeLayout(False)
        Me.GroupBoxTrasformaIn.PerformLayout()
        CType(Me.GrigliaIvaDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBoxRitenuta.ResumeLayout(False)
        Me.GroupBoxRitenuta.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ResetCampiSpeseIncasso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PulisciCampiSpese, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PulisciCampiBollo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PulisciCampiAcconto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxArticoli.ResumeLayout(False)
        Me.GroupBoxArticoli.PerformLayout()
        Me.GroupBoxColori.ResumeLayout(False)
        CType(Me.GrigliaArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCampiRinominabili.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBoxListinoInUso.ResumeLayout(False)
        CType(Me.AnnullaIncolla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInfoAnagrafica.ResumeLayout(False)
        Me.GroupBoxInfoAnagrafica.PerformLayout()
        CType(Me.CaricaAnagraficaGiaPresente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelOFT.ResumeLayout(False)
        Me.PanelCorpo.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBoxOggettoOFT.ResumeLayout(False)
        Me.GroupBoxOggettoOFT.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        CType(Me.GrigliaOFT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTotaliRiga.ResumeLayout(False)
        Me.GroupBoxTotaliRiga.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBoxAnnotazioniOFT.ResumeLayout(False)
        Me.GroupBoxAnnotazioniOFT.PerformLayout()
        Me.GroupBoxParametriDocumento.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.VisualizzaOpzioniDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.ImmagineLucchettoAperto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineLucchettoChiuso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineAllegati1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBoxStatoInvioFE.ResumeLayout(False)
        Me.GroupBoxStatoInvioFE.PerformLayout()
        Me.GroupBoxBloccaDocumento.ResumeLayout(False)
        Me.TabControlVarie.ResumeLayout(False)
        Me.TabPageVarie.ResumeLayout(False)
        Me.GroupBoxInfoDocumento.ResumeLayout(False)
        CType(Me.GrigliaInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageBanca.ResumeLayout(False)
        Me.TabPageBancaCliente.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBoxMagazzino.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PanelFatturato.ResumeLayout(False)
        Me.PanelFatturato.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBoxDatiAccompagnatori.ResumeLayout(False)
        Me.GroupBoxNoteDocumento.ResumeLayout(False)
        Me.GroupBoxNoteDocumento.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        CType(Me.InfoEnasarco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBoxEnasarco.ResumeLayout(False)
        Me.GroupBoxEnasarco.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBoxIntestatario.ResumeLayout(False)
        Me.GroupBoxIntestatario.PerformLayout()
        Me.GroupBoxDestinazione.ResumeLayout(False)
        Me.GroupBoxDestinazione.PerformLayout()
        Me.GroupBoxCommessa.ResumeLayout(False)
        Me.GroupBoxCommessa.PerformLayout()
        Me.GroupBoxDatiAggiuntiviParametriPagamento.ResumeLayout(False)
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBoxIntestatarioFatturaSemplificata.ResumeLayout(False)
        Me.GroupBoxIntestatarioFatturaSemplificata.PerformLayout()
        Me.GroupBoxAltriDati.ResumeLayout(False)
        CType(Me.GrigliaAltriDati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox48.PerformLayout()
        CType(Me.Righe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
