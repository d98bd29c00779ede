Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Documenti))
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'GrigliaScadenze
        '
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaScadenze.DefaultCellStyle = DataGridViewCellStyle27
        Me.GrigliaScadenze.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaScadenze.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaScadenze.Location = New System.Drawing.Point(3, 36)
        Me.GrigliaScadenze.Name = "GrigliaScadenze"
        Me.GrigliaScadenze.RowHeadersVisible = False
        Me.GrigliaScadenze.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrigliaScadenze.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaScadenze.Size = New System.Drawing.Size(347, 143)
        Me.GrigliaScadenze.TabIndex = 178
        Me.GrigliaScadenze.TabStop = False
        '
        'GroupBoxAgente
        '
        Me.GroupBoxAgente.Controls.Add(Me.LabelSelezionaAgente)
        Me.GroupBoxAgente.Controls.Add(Me.CodiceAgente)
        Me.GroupBoxAgente.Controls.Add(Me.PercentualeProvvigioneAgente)
        Me.GroupBoxAgente.Controls.Add(Me.Agente)
        Me.GroupBoxAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAgente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxAgente.Location = New System.Drawing.Point(360, -3)
        Me.GroupBoxAgente.Name = "GroupBoxAgente"
        Me.GroupBoxAgente.Size = New System.Drawing.Size(189, 35)
        Me.GroupBoxAgente.TabIndex = 193
        Me.GroupBoxAgente.TabStop = False
        '
        'LabelSelezionaAgente
        '
        Me.LabelSelezionaAgente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelSelezionaAgente.BackColor = System.Drawing.Color.White
        Me.LabelSelezionaAgente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelSelezionaAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSelezionaAgente.ForeColor = System.Drawing.Color.Silver
        Me.LabelSelezionaAgente.Location = New System.Drawing.Point(4, NumColEnasarco)
        Me.LabelSelezionaAgente.Name = "LabelSelezionaAgente"
        Me.LabelSelezionaAgente.Size = New System.Drawing.Size(165, NumColEvaso)
        Me.LabelSelezionaAgente.TabIndex = 178
        Me.LabelSelezionaAgente.Text = "Seleziona agente ..."
        '
        'CodiceAgente
        '
        Me.CodiceAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceAgente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAgente.FormattingEnabled = True
        Me.CodiceAgente.Location = New System.Drawing.Point(31, 9)
        Me.CodiceAgente.Name = "CodiceAgente"
        Me.CodiceAgente.Size = New System.Drawing.Size(47, NumColImponibile)
        Me.CodiceAgente.TabIndex = 1
        Me.CodiceAgente.TabStop = False
        Me.CodiceAgente.Visible = False
        '
        'PercentualeProvvigioneAgente
        '
        Me.PercentualeProvvigioneAgente.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PercentualeProvvigioneAgente.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeProvvigioneAgente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PercentualeProvvigioneAgente.Location = New System.Drawing.Point(109, NumColCarica)
        Me.PercentualeProvvigioneAgente.Name = "PercentualeProvvigioneAgente"
        Me.PercentualeProvvigioneAgente.Size = New System.Drawing.Size(40, NumColArticolo)
        Me.PercentualeProvvigioneAgente.TabIndex = 2
        Me.PercentualeProvvigioneAgente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PercentualeProvvigioneAgente.Visible = False
        '
        'Agente
        '
        Me.Agente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Agente.Cursor = System.Windows.Forms.Cursors.Default
        Me.Agente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agente.FormattingEnabled = True
        Me.Agente.Location = New System.Drawing.Point(2, 9)
        Me.Agente.Name = "Agente"
        Me.Agente.Size = New System.Drawing.Size(185, NumColImponibile)
        Me.Agente.TabIndex = 0
        Me.Agente.TabStop = False
        '
        'GroupBox30
        '
        Me.GroupBox30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox30.Controls.Add(Me.NascondiScadenzeInStampa)
        Me.GroupBox30.Controls.Add(Me.UtilizzaScadenzeManuali)
        Me.GroupBox30.Location = New System.Drawing.Point(360, NumColScadenzaLotto)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(189, 63)
        Me.GroupBox30.TabIndex = 209
        Me.GroupBox30.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.Panel3)
        Me.GroupBox13.Controls.Add(Me.SplitPayment)
        Me.GroupBox13.Controls.Add(Me.InformazioniScontoNettoDaPagare)
        Me.GroupBox13.Controls.Add(Me.LabelNettoDaPagare)
        Me.GroupBox13.Controls.Add(Me.PercentualeScontoNettoDaPagare)
        Me.GroupBox13.Controls.Add(Me.Label41)
        Me.GroupBox13.Controls.Add(Me.AbilitaScontoNettoDaPagare)
        Me.GroupBox13.Location = New System.Drawing.Point(360, 87)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(189, 93)
        Me.GroupBox13.TabIndex = 210
        Me.GroupBox13.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel3.Location = New System.Drawing.Point(7, 32)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(176, 7)
        Me.Panel3.TabIndex = 252
        '
        'SplitPayment
        '
        Me.SplitPayment.AutoSize = True
        Me.SplitPayment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SplitPayment.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SplitPayment.Location = New System.Drawing.Point(7, NumColEnasarco)
        Me.SplitPayment.Name = "SplitPayment"
        Me.SplitPayment.Size = New System.Drawing.Size(104, NumColEvaso)
        Me.SplitPayment.TabIndex = 200
        Me.SplitPayment.TabStop = False
        Me.SplitPayment.Text = "Split Payment"
        Me.SplitPayment.UseVisualStyleBackColor = True
        '
        'InformazioniScontoNettoDaPagare
        '
        Me.InformazioniScontoNettoDaPagare.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformazioniScontoNettoDaPagare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InformazioniScontoNettoDaPagare.Image = CType(resources.GetObject("InformazioniScontoNettoDaPagare.Image"), System.Drawing.Image)
        Me.InformazioniScontoNettoDaPagare.Location = New System.Drawing.Point(168, 69)
        Me.InformazioniScontoNettoDaPagare.Name = "InformazioniScontoNettoDaPagare"
        Me.InformazioniScontoNettoDaPagare.Size = New System.Drawing.Size(16, 16)
        Me.InformazioniScontoNettoDaPagare.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InformazioniScontoNettoDaPagare.TabIndex = 251
        Me.InformazioniScontoNettoDaPagare.TabStop = False
        '
        'LabelNettoDaPagare
        '
        Me.LabelNettoDaPagare.AutoSize = True
        Me.LabelNettoDaPagare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNettoDaPagare.ForeColor = System.Drawing.Color.DimGray
        Me.LabelNettoDaPagare.Location = New System.Drawing.Point(86, 67)
        Me.LabelNettoDaPagare.Name = "LabelNettoDaPagare"
        Me.LabelNettoDaPagare.Size = New System.Drawing.Size(41, NumColCarica)
        Me.LabelNettoDaPagare.TabIndex = 250
        Me.LabelNettoDaPagare.Text = "0,00 €"
        '
        'PercentualeScontoNettoDaPagare
        '
        Me.PercentualeScontoNettoDaPagare.BackColor = System.Drawing.Color.White
        Me.PercentualeScontoNettoDaPagare.Enabled = False
        Me.PercentualeScontoNettoDaPagare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeScontoNettoDaPagare.Location = New System.Drawing.Point(7, 64)
        Me.PercentualeScontoNettoDaPagare.MaxLength = 4
        Me.PercentualeScontoNettoDaPagare.Name = "PercentualeScontoNettoDaPagare"
        Me.PercentualeScontoNettoDaPagare.Size = New System.Drawing.Size(38, NumColPulsanteSu)
        Me.PercentualeScontoNettoDaPagare.TabIndex = 248
        Me.PercentualeScontoNettoDaPagare.TabStop = False
        Me.PercentualeScontoNettoDaPagare.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(47, 67)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(38, NumColCarica)
        Me.Label41.TabIndex = 249
        Me.Label41.Text = "%  su"
        '
        'AbilitaScontoNettoDaPagare
        '
        Me.AbilitaScontoNettoDaPagare.AutoSize = True
        Me.AbilitaScontoNettoDaPagare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaScontoNettoDaPagare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaScontoNettoDaPagare.ForeColor = System.Drawing.Color.DimGray
        Me.AbilitaScontoNettoDaPagare.Location = New System.Drawing.Point(7, 43)
        Me.AbilitaScontoNettoDaPagare.Name = "AbilitaScontoNettoDaPagare"
        Me.AbilitaScontoNettoDaPagare.Size = New System.Drawing.Size(181, NumColEvaso)
        Me.AbilitaScontoNettoDaPagare.TabIndex = 247
        Me.AbilitaScontoNettoDaPagare.TabStop = False
        Me.AbilitaScontoNettoDaPagare.Text = "Sconto su ""Netto da Pagare"""
        Me.AbilitaScontoNettoDaPagare.UseVisualStyleBackColor = True
        '
        'TabPageRiferimenti
        '
        Me.TabPageRiferimenti.Controls.Add(Me.GroupBox16)
        Me.TabPageRiferimenti.Controls.Add(Me.GroupBox17)
        Me.TabPageRiferimenti.Location = New System.Drawing.Point(4, NumColIva)
        Me.TabPageRiferimenti.Name = "TabPageRiferimenti"
        Me.TabPageRiferimenti.Size = New System.Drawing.Size(552, 181)
        Me.TabPageRiferimenti.TabIndex = 3
        Me.TabPageRiferimenti.Text = " Documenti di Riferimento "
        Me.TabPageRiferimenti.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox16.Controls.Add(Me.InserisciRiferimento)
        Me.GroupBox16.Controls.Add(Me.PulisciCampiRiferimento)
        Me.GroupBox16.Controls.Add(Me.NumeroDocumentoRiferimento)
        Me.GroupBox16.Controls.Add(Me.DataDocumentoRiferimento)
        Me.GroupBox16.Controls.Add(Me.RiferimentoDocumento)
        Me.GroupBox16.Controls.Add(Me.GrigliaRiferimenti)
        Me.GroupBox16.Location = New System.Drawing.Point(1, -4)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(548, 156)
        Me.GroupBox16.TabIndex = 0
        Me.GroupBox16.TabStop = False
        '
        'InserisciRiferimento
        '
        Me.InserisciRiferimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InserisciRiferimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciRiferimento.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciRiferimento.Location = New System.Drawing.Point(496, 8)
        Me.InserisciRiferimento.Name = "InserisciRiferimento"
        Me.InserisciRiferimento.Size = New System.Drawing.Size(NumColIvato, NumColImponibile)
        Me.InserisciRiferimento.TabIndex = 179
        Me.InserisciRiferimento.TabStop = False
        Me.InserisciRiferimento.Text = "»"
        Me.InserisciRiferimento.UseVisualStyleBackColor = True
        '
        'PulisciCampiRiferimento
        '
        Me.PulisciCampiRiferimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PulisciCampiRiferimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PulisciCampiRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PulisciCampiRiferimento.ForeColor = System.Drawing.SystemColors.InfoText
        Me.PulisciCampiRiferimento.Image = CType(resources.GetObject("PulisciCampiRiferimento.Image"), System.Drawing.Image)
        Me.PulisciCampiRiferimento.Location = New System.Drawing.Point(520, 8)
        Me.PulisciCampiRiferimento.Name = "PulisciCampiRiferimento"
        Me.PulisciCampiRiferimento.Size = New System.Drawing.Size(NumColNumeroLotto, NumColImponibile)
        Me.PulisciCampiRiferimento.TabIndex = 325
        Me.PulisciCampiRiferimento.TabStop = False
        Me.PulisciCampiRiferimento.UseVisualStyleBackColor = True
        '
        'NumeroDocumentoRiferimento
        '
        Me.NumeroDocumentoRiferimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NumeroDocumentoRiferimento.BackColor = System.Drawing.Color.White
        Me.NumeroDocumentoRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroDocumentoRiferimento.Location = New System.Drawing.Point(253, 9)
        Me.NumeroDocumentoRiferimento.Name = "NumeroDocumentoRiferimento"
        Me.NumeroDocumentoRiferimento.Size = New System.Drawing.Size(164, NumColPulsanteSu)
        Me.NumeroDocumentoRiferimento.TabIndex = 4
        Me.NumeroDocumentoRiferimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataDocumentoRiferimento
        '
        Me.DataDocumentoRiferimento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataDocumentoRiferimento.BackColor = System.Drawing.Color.White
        Me.DataDocumentoRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataDocumentoRiferimento.Location = New System.Drawing.Point(418, 9)
        Me.DataDocumentoRiferimento.Name = "DataDocumentoRiferimento"
        Me.DataDocumentoRiferimento.Size = New System.Drawing.Size(78, NumColPulsanteSu)
        Me.DataDocumentoRiferimento.TabIndex = 5
        Me.DataDocumentoRiferimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RiferimentoDocumento
        '
        Me.RiferimentoDocumento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RiferimentoDocumento.BackColor = System.Drawing.Color.White
        Me.RiferimentoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoDocumento.Location = New System.Drawing.Point(2, 9)
        Me.RiferimentoDocumento.Name = "RiferimentoDocumento"
        Me.RiferimentoDocumento.Size = New System.Drawing.Size(250, NumColPulsanteSu)
        Me.RiferimentoDocumento.TabIndex = 3
        '
        'GrigliaRiferimenti
        '
        Me.GrigliaRiferimenti.AllowUserToAddRows = False
        Me.GrigliaRiferimenti.AllowUserToDeleteRows = False
        Me.GrigliaRiferimenti.AllowUserToResizeColumns = False
        Me.GrigliaRiferimenti.AllowUserToResizeRows = False
        Me.GrigliaRiferimenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaRiferimenti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaRiferimenti.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaRiferimenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaRiferimenti.DefaultCellStyle = DataGridViewCellStyle28
        Me.GrigliaRiferimenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaRiferimenti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaRiferimenti.Location = New System.Drawing.Point(2, 31)
        Me.GrigliaRiferimenti.Name = "GrigliaRiferimenti"
        Me.GrigliaRiferimenti.RowHeadersVisible = False
        Me.GrigliaRiferimenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaRiferimenti.Size = New System.Drawing.Size(544, 122)
        Me.GrigliaRiferimenti.TabIndex = 2
        Me.GrigliaRiferimenti.TabStop = False
        '
        'GroupBox17
        '
        Me.GroupBox17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox17.Controls.Add(Me.Label88)
        Me.GroupBox17.Controls.Add(Me.Label87)
        Me.GroupBox17.Controls.Add(Me.StampaTuttiRiferimenti)
        Me.GroupBox17.Controls.Add(Me.StampaUltimoRiferimento)
        Me.GroupBox17.Controls.Add(Me.NonStampareRiferimenti)
        Me.GroupBox17.Location = New System.Drawing.Point(1, 149)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(548, 31)
        Me.GroupBox17.TabIndex = 1
        Me.GroupBox17.TabStop = False
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label88.Location = New System.Drawing.Point(344, NumColRitenuta)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(NumColPrezzoTotale, NumColCarica)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "/"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label87.Location = New System.Drawing.Point(190, NumColRitenuta)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(NumColPrezzoTotale, NumColCarica)
        Me.Label87.TabIndex = 3
        Me.Label87.Text = "/"
        '
        'StampaTuttiRiferimenti
        '
        Me.StampaTuttiRiferimenti.AutoSize = True
        Me.StampaTuttiRiferimenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaTuttiRiferimenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaTuttiRiferimenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.StampaTuttiRiferimenti.Location = New System.Drawing.Point(228, 9)
        Me.StampaTuttiRiferimenti.Name = "StampaTuttiRiferimenti"
        Me.StampaTuttiRiferimenti.Size = New System.Drawing.Size(90, NumColEvaso)
        Me.StampaTuttiRiferimenti.TabIndex = 2
        Me.StampaTuttiRiferimenti.Text = "Stampa tutti"
        Me.StampaTuttiRiferimenti.UseVisualStyleBackColor = True
        '
        'StampaUltimoRiferimento
        '
        Me.StampaUltimoRiferimento.AutoSize = True
        Me.StampaUltimoRiferimento.Checked = True
        Me.StampaUltimoRiferimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaUltimoRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaUltimoRiferimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.StampaUltimoRiferimento.Location = New System.Drawing.Point(8, 9)
        Me.StampaUltimoRiferimento.Name = "StampaUltimoRiferimento"
        Me.StampaUltimoRiferimento.Size = New System.Drawing.Size(167, NumColEvaso)
        Me.StampaUltimoRiferimento.TabIndex = 1
        Me.StampaUltimoRiferimento.TabStop = True
        Me.StampaUltimoRiferimento.Text = "Stampa ultimo riferimento"
        Me.StampaUltimoRiferimento.UseVisualStyleBackColor = True
        '
        'NonStampareRiferimenti
        '
        Me.NonStampareRiferimenti.AutoSize = True
        Me.NonStampareRiferimenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonStampareRiferimenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonStampareRiferimenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.NonStampareRiferimenti.Location = New System.Drawing.Point(378, 9)
        Me.NonStampareRiferimenti.Name = "NonStampareRiferimenti"
        Me.NonStampareRiferimenti.Size = New System.Drawing.Size(167, NumColEvaso)
        Me.NonStampareRiferimenti.TabIndex = 0
        Me.NonStampareRiferimenti.Text = "Non stampare Riferimenti"
        Me.NonStampareRiferimenti.UseVisualStyleBackColor = True
        '
        'TabPageFatturazioneElettronica
        '
        Me.TabPageFatturazioneElettronica.Controls.Add(Me.GroupBox47)
        Me.TabPageFatturazioneElettronica.Controls.Add(Me.GroupBoxAltriDatiGestionali)
        Me.TabPageFatturazioneElettronica.Location = New System.Drawing.Point(4, NumColIva)
        Me.TabPageFatturazioneElettronica.Name = "TabPageFatturazioneElettronica"
        Me.TabPageFatturazioneElettronica.Size = New System.Drawing.Size(552, 181)
        Me.TabPageFatturazioneElettronica.TabIndex = 4
        Me.TabPageFatturazioneElettronica.Text = "Dati Fatturazione Elettronica"
        Me.TabPageFatturazioneElettronica.UseVisualStyleBackColor = True
        '
        'GroupBox47
        '
        Me.GroupBox47.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox47.Controls.Add(Me.CausaleFE)
        Me.GroupBox47.Controls.Add(Me.Label61)
        Me.GroupBox47.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox47.Location = New System.Drawing.Point(1, -4)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(286, 184)
        Me.GroupBox47.TabIndex = 605
        Me.GroupBox47.TabStop = False
        '
        'CausaleFE
        '
        Me.CausaleFE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CausaleFE.BackColor = System.Drawing.Color.White
        Me.CausaleFE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausaleFE.Location = New System.Drawing.Point(2, NumColCodiceMagazzino)
        Me.CausaleFE.MaxLength = 200
        Me.CausaleFE.Multiline = True
        Me.CausaleFE.Name = "CausaleFE"
        Me.CausaleFE.Size = New System.Drawing.Size(282, 155)
        Me.CausaleFE.TabIndex = 331
        '
        'Label61
        '
        Me.Label61.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Gray
        Me.Label61.Location = New System.Drawing.Point(2, 9)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(282, 16)
        Me.Label61.TabIndex = 330
        Me.Label61.Text = "Causale Documento"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxAltriDatiGestionali
        '
        Me.GroupBoxAltriDatiGestionali.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.CaricaDatiFEUltimoDocumento)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label62)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label42)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label55)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label58)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label59)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label60)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.RiferimentoNumero)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.TipoDato)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.RiferimentoData)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.RiferimentoTesto)
        Me.GroupBoxAltriDatiGestionali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAltriDatiGestionali.Location = New System.Drawing.Point(290, -4)
        Me.GroupBoxAltriDatiGestionali.Name = "GroupBoxAltriDatiGestionali"
        Me.GroupBoxAltriDatiGestionali.Size = New System.Drawing.Size(259, 184)
        Me.GroupBoxAltriDatiGestionali.TabIndex = 604
        Me.GroupBoxAltriDatiGestionali.TabStop = False
        '
        'CaricaDatiFEUltimoDocumento
        '
        Me.CaricaDatiFEUltimoDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CaricaDatiFEUltimoDocumento.Location = New System.Drawing.Point(71, 118)
        Me.CaricaDatiFEUltimoDocumento.Name = "CaricaDatiFEUltimoDocumento"
        Me.CaricaDatiFEUltimoDocumento.Size = New System.Drawing.Size(186, 33)
        Me.CaricaDatiFEUltimoDocumento.TabIndex = 345
        Me.CaricaDatiFEUltimoDocumento.Text = "Carica dati ultima fattura ..."
        Me.CaricaDatiFEUltimoDocumento.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Gray
        Me.Label62.Location = New System.Drawing.Point(2, 152)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(254, 30)
        Me.Label62.TabIndex = 344
        Me.Label62.Text = "(i dati inseriti in questa sezione saranno associati a tutte le righe del documen" & _
            "to)"
        '
        'Label42
        '
        Me.Label42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.DarkGray
        Me.Label42.Location = New System.Drawing.Point(3, 56)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(253, 16)
        Me.Label42.TabIndex = 343
        Me.Label42.Text = "Riferimenti ..."
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.White
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(5, 98)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(65, NumColCarica)
        Me.Label55.TabIndex = 342
        Me.Label55.Text = "Nro / Data:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.White
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(30, 76)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(40, NumColCarica)
        Me.Label58.TabIndex = 341
        Me.Label58.Text = "Testo:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.White
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(7, 32)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(63, NumColCarica)
        Me.Label59.TabIndex = 340
        Me.Label59.Text = "Tipo Dato:"
        '
        'Label60
        '
        Me.Label60.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Gray
        Me.Label60.Location = New System.Drawing.Point(2, 9)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(255, 16)
        Me.Label60.TabIndex = 339
        Me.Label60.Text = "Altri Dati Gestionali"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RiferimentoNumero
        '
        Me.RiferimentoNumero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RiferimentoNumero.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoNumero.Location = New System.Drawing.Point(71, 96)
        Me.RiferimentoNumero.MaxLength = NumColPulsanteSu
        Me.RiferimentoNumero.Name = "RiferimentoNumero"
        Me.RiferimentoNumero.Size = New System.Drawing.Size(114, NumColPulsanteSu)
        Me.RiferimentoNumero.TabIndex = 2
        '
        'TipoDato
        '
        Me.TipoDato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TipoDato.BackColor = System.Drawing.SystemColors.Info
        Me.TipoDato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDato.Location = New System.Drawing.Point(71, 30)
        Me.TipoDato.MaxLength = NumColPrezzoTotale
        Me.TipoDato.Name = "TipoDato"
        Me.TipoDato.Size = New System.Drawing.Size(185, NumColPulsanteSu)
        Me.TipoDato.TabIndex = 0
        '
        'RiferimentoData
        '
        Me.RiferimentoData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RiferimentoData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoData.Location = New System.Drawing.Point(186, 96)
        Me.RiferimentoData.MaxLength = NumColPrezzoTotale
        Me.RiferimentoData.Name = "RiferimentoData"
        Me.RiferimentoData.Size = New System.Drawing.Size(70, NumColPulsanteSu)
        Me.RiferimentoData.TabIndex = 3
        Me.RiferimentoData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RiferimentoTesto
        '
        Me.RiferimentoTesto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RiferimentoTesto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoTesto.Location = New System.Drawing.Point(71, 74)
        Me.RiferimentoTesto.MaxLength = 60
        Me.RiferimentoTesto.Name = "RiferimentoTesto"
        Me.RiferimentoTesto.Size = New System.Drawing.Size(185, NumColPulsanteSu)
        Me.RiferimentoTesto.TabIndex = 1
        '
        'LabelDescrizioneSpeseIncasso
        '
        Me.LabelDescrizioneSpeseIncasso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizioneSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.LabelDescrizioneSpeseIncasso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizioneSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizioneSpeseIncasso.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizioneSpeseIncasso.Location = New System.Drawing.Point(6, 90)
        Me.LabelDescrizioneSpeseIncasso.Name = "LabelDescrizioneSpeseIncasso"
        Me.LabelDescrizioneSpeseIncasso.Size = New System.Drawing.Size(155, NumColOrdinaAFornitore)
        Me.LabelDescrizioneSpeseIncasso.TabIndex = 174
        Me.LabelDescrizioneSpeseIncasso.Text = "Spese d'incasso"
        '
        'DescrizioneSpeseIncasso
        '
        Me.DescrizioneSpeseIncasso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescrizioneSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.DescrizioneSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneSpeseIncasso.Location = New System.Drawing.Point(5, 87)
        Me.DescrizioneSpeseIncasso.Multiline = True
        Me.DescrizioneSpeseIncasso.Name = "DescrizioneSpeseIncasso"
        Me.DescrizioneSpeseIncasso.Size = New System.Drawing.Size(161, NumColImponibile)
        Me.DescrizioneSpeseIncasso.TabIndex = 134
        '
        'LabelCodiceIvaSpeseIncasso
        '
        Me.LabelCodiceIvaSpeseIncasso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceIvaSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.LabelCodiceIvaSpeseIncasso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceIvaSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceIvaSpeseIncasso.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceIvaSpeseIncasso.Location = New System.Drawing.Point(171, 90)
        Me.LabelCodiceIvaSpeseIncasso.Name = "LabelCodiceIvaSpeseIncasso"
        Me.LabelCodiceIvaSpeseIncasso.Size = New System.Drawing.Size(34, NumColOrdinaAFornitore)
        Me.LabelCodiceIvaSpeseIncasso.TabIndex = 177
        Me.LabelCodiceIvaSpeseIncasso.Text = "Iva"
        Me.LabelCodiceIvaSpeseIncasso.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CodiceIvaSpeseIncasso
        '
        Me.CodiceIvaSpeseIncasso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceIvaSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.CodiceIvaSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIvaSpeseIncasso.FormattingEnabled = True
        Me.CodiceIvaSpeseIncasso.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceIvaSpeseIncasso.IntegralHeight = False
        Me.CodiceIvaSpeseIncasso.ItemHeight = NumColCarica
        Me.CodiceIvaSpeseIncasso.Location = New System.Drawing.Point(167, 87)
        Me.CodiceIvaSpeseIncasso.MaxLength = 255
        Me.CodiceIvaSpeseIncasso.Name = "CodiceIvaSpeseIncasso"
        Me.CodiceIvaSpeseIncasso.Size = New System.Drawing.Size(55, NumColImponibile)
        Me.CodiceIvaSpeseIncasso.TabIndex = 176
        Me.CodiceIvaSpeseIncasso.TabStop = False
        '
        'LabelImportoSpeseIncasso
        '
        Me.LabelImportoSpeseIncasso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelImportoSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.LabelImportoSpeseIncasso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelImportoSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImportoSpeseIncasso.ForeColor = System.Drawing.Color.Silver
        Me.LabelImportoSpeseIncasso.Location = New System.Drawing.Point(227, 90)
        Me.LabelImportoSpeseIncasso.Name = "LabelImportoSpeseIncasso"
        Me.LabelImportoSpeseIncasso.Size = New System.Drawing.Size(73, NumColOrdinaAFornitore)
        Me.LabelImportoSpeseIncasso.TabIndex = 175
        Me.LabelImportoSpeseIncasso.Text = "Importo"
        Me.LabelImportoSpeseIncasso.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ImportoSpeseIncasso
        '
        Me.ImportoSpeseIncasso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImportoSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.ImportoSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportoSpeseIncasso.Location = New System.Drawing.Point(223, 87)
        Me.ImportoSpeseIncasso.Multiline = True
        Me.ImportoSpeseIncasso.Name = "ImportoSpeseIncasso"
        Me.ImportoSpeseIncasso.Size = New System.Drawing.Size(80, NumColImponibile)
        Me.ImportoSpeseIncasso.TabIndex = 136
        Me.ImportoSpeseIncasso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelStatoPagamento
        '
        Me.LabelStatoPagamento.AutoSize = True
        Me.LabelStatoPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatoPagamento.Location = New System.Drawing.Point(8, 59)
        Me.LabelStatoPagamento.Name = "LabelStatoPagamento"
        Me.LabelStatoPagamento.Size = New System.Drawing.Size(105, NumColCarica)
        Me.LabelStatoPagamento.TabIndex = 0
        Me.LabelStatoPagamento.Text = "Stato Pagamento"
        Me.LabelStatoPagamento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelStatoPagamento.Visible = False
        '
        'GroupBoxBancaCliente
        '
        Me.GroupBoxBancaCliente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxBancaCliente.Controls.Add(Me.LabelNoteBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.LabelBicBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.LabelIbanBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.LabelAgenziaBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.LabelDescrizioneBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.CancellaDatiBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.DescrizioneBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.Label84)
        Me.GroupBoxBancaCliente.Controls.Add(Me.BicBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.NoteBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.IbanBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.AgenziaBancaCliente)
        Me.GroupBoxBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxBancaCliente.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxBancaCliente.Location = New System.Drawing.Point(1, -4)
        Me.GroupBoxBancaCliente.Name = "GroupBoxBancaCliente"
        Me.GroupBoxBancaCliente.Size = New System.Drawing.Size(192, 183)
        Me.GroupBoxBancaCliente.TabIndex = 201
        Me.GroupBoxBancaCliente.TabStop = False
        '
        'LabelNoteBancaCliente
        '
        Me.LabelNoteBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNoteBancaCliente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelNoteBancaCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNoteBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNoteBancaCliente.ForeColor = System.Drawing.Color.Silver
        Me.LabelNoteBancaCliente.Location = New System.Drawing.Point(4, 98)
        Me.LabelNoteBancaCliente.Name = "LabelNoteBancaCliente"
        Me.LabelNoteBancaCliente.Size = New System.Drawing.Size(184, 45)
        Me.LabelNoteBancaCliente.TabIndex = 277
        Me.LabelNoteBancaCliente.Text = "Note ..."
        '
        'LabelBicBancaCliente
        '
        Me.LabelBicBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelBicBancaCliente.BackColor = System.Drawing.Color.White
        Me.LabelBicBancaCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelBicBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBicBancaCliente.ForeColor = System.Drawing.Color.Silver
        Me.LabelBicBancaCliente.Location = New System.Drawing.Point(4, 76)
        Me.LabelBicBancaCliente.Name = "LabelBicBancaCliente"
        Me.LabelBicBancaCliente.Size = New System.Drawing.Size(184, NumColOrdinaAFornitore)
        Me.LabelBicBancaCliente.TabIndex = 276
        Me.LabelBicBancaCliente.Text = "Bic ..."
        Me.LabelBicBancaCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelIbanBancaCliente
        '
        Me.LabelIbanBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIbanBancaCliente.BackColor = System.Drawing.Color.White
        Me.LabelIbanBancaCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIbanBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIbanBancaCliente.ForeColor = System.Drawing.Color.Silver
        Me.LabelIbanBancaCliente.Location = New System.Drawing.Point(4, 54)
        Me.LabelIbanBancaCliente.Name = "LabelIbanBancaCliente"
        Me.LabelIbanBancaCliente.Size = New System.Drawing.Size(184, NumColOrdinaAFornitore)
        Me.LabelIbanBancaCliente.TabIndex = 275
        Me.LabelIbanBancaCliente.Text = "Iban ..."
        Me.LabelIbanBancaCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAgenziaBancaCliente
        '
        Me.LabelAgenziaBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAgenziaBancaCliente.BackColor = System.Drawing.Color.White
        Me.LabelAgenziaBancaCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAgenziaBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAgenziaBancaCliente.ForeColor = System.Drawing.Color.Silver
        Me.LabelAgenziaBancaCliente.Location = New System.Drawing.Point(4, 33)
        Me.LabelAgenziaBancaCliente.Name = "LabelAgenziaBancaCliente"
        Me.LabelAgenziaBancaCliente.Size = New System.Drawing.Size(184, NumColOrdinaAFornitore)
        Me.LabelAgenziaBancaCliente.TabIndex = 274
        Me.LabelAgenziaBancaCliente.Text = "Agenzia ..."
        Me.LabelAgenziaBancaCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDescrizioneBancaCliente
        '
        Me.LabelDescrizioneBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizioneBancaCliente.BackColor = System.Drawing.Color.White
        Me.LabelDescrizioneBancaCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizioneBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizioneBancaCliente.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizioneBancaCliente.Location = New System.Drawing.Point(3, NumColPrezzoTotale)
        Me.LabelDescrizioneBancaCliente.Name = "LabelDescrizioneBancaCliente"
        Me.LabelDescrizioneBancaCliente.Size = New System.Drawing.Size(159, NumColOrdinaAFornitore)
        Me.LabelDescrizioneBancaCliente.TabIndex = 273
        Me.LabelDescrizioneBancaCliente.Text = "Banca ..."
        Me.LabelDescrizioneBancaCliente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CancellaDatiBancaCliente
        '
        Me.CancellaDatiBancaCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancellaDatiBancaCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaDatiBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaDatiBancaCliente.ForeColor = System.Drawing.SystemColors.InfoText
        Me.CancellaDatiBancaCliente.Image = CType(resources.GetObject("CancellaDatiBancaCliente.Image"), System.Drawing.Image)
        Me.CancellaDatiBancaCliente.Location = New System.Drawing.Point(166, 8)
        Me.CancellaDatiBancaCliente.Name = "CancellaDatiBancaCliente"
        Me.CancellaDatiBancaCliente.Size = New System.Drawing.Size(NumColIvato, NumColImponibile)
        Me.CancellaDatiBancaCliente.TabIndex = 201
        Me.CancellaDatiBancaCliente.TabStop = False
        Me.CancellaDatiBancaCliente.UseVisualStyleBackColor = True
        '
        'DescrizioneBancaCliente
        '
        Me.DescrizioneBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescrizioneBancaCliente.BackColor = System.Drawing.Color.White
        Me.DescrizioneBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneBancaCliente.Location = New System.Drawing.Point(2, 9)
        Me.DescrizioneBancaCliente.MaxLength = 255
        Me.DescrizioneBancaCliente.Name = "DescrizioneBancaCliente"
        Me.DescrizioneBancaCliente.Size = New System.Drawing.Size(164, NumColPulsanteSu)
        Me.DescrizioneBancaCliente.TabIndex = 34
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Gray
        Me.Label84.Location = New System.Drawing.Point(4, 149)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(186, NumColScadenzaLotto)
        Me.Label84.TabIndex = 180
        Me.Label84.Text = "Banca del cliente alla quale si intende" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "addebitare l'importo delle Ri.Ba."
        '
        'BicBancaCliente
        '
        Me.BicBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BicBancaCliente.BackColor = System.Drawing.Color.White
        Me.BicBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BicBancaCliente.Location = New System.Drawing.Point(2, 75)
        Me.BicBancaCliente.MaxLength = 255
        Me.BicBancaCliente.Name = "BicBancaCliente"
        Me.BicBancaCliente.Size = New System.Drawing.Size(188, NumColPulsanteSu)
        Me.BicBancaCliente.TabIndex = 37
        '
        'NoteBancaCliente
        '
        Me.NoteBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteBancaCliente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NoteBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBancaCliente.Location = New System.Drawing.Point(2, 97)
        Me.NoteBancaCliente.MaxLength = 255
        Me.NoteBancaCliente.Multiline = True
        Me.NoteBancaCliente.Name = "NoteBancaCliente"
        Me.NoteBancaCliente.ReadOnly = True
        Me.NoteBancaCliente.Size = New System.Drawing.Size(188, 47)
        Me.NoteBancaCliente.TabIndex = 121
        '
        'IbanBancaCliente
        '
        Me.IbanBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IbanBancaCliente.BackColor = System.Drawing.Color.White
        Me.IbanBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IbanBancaCliente.Location = New System.Drawing.Point(2, 53)
        Me.IbanBancaCliente.MaxLength = 255
        Me.IbanBancaCliente.Name = "IbanBancaCliente"
        Me.IbanBancaCliente.Size = New System.Drawing.Size(188, NumColPulsanteSu)
        Me.IbanBancaCliente.TabIndex = 36

    End Sub

End Class
