Partial Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_EsportazioneInvioXML))
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'IndiceSelezionatoRiferimentoDocumenti
        '
        Me.IndiceSelezionatoRiferimentoDocumenti.TabIndex = 348
        Me.IndiceSelezionatoRiferimentoDocumenti.Visible = False
        '
        'TipoRiferimentiDocumenti
        '
        Me.TipoRiferimentiDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoRiferimentiDocumenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoRiferimentiDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoRiferimentiDocumenti.FormattingEnabled = True
        Me.TipoRiferimentiDocumenti.Items.AddRange(New Object() {"DDT", "Ordine", "Contratto", "Convenzione", "Ricezione", "Fatture Collegate"})
        Me.TipoRiferimentiDocumenti.Location = New System.Drawing.Point(2, 26)
        Me.TipoRiferimentiDocumenti.Name = "TipoRiferimentiDocumenti"
        Me.TipoRiferimentiDocumenti.Size = New System.Drawing.Size(120, 23)
        Me.TipoRiferimentiDocumenti.TabIndex = 346
        Me.TipoRiferimentiDocumenti.TabStop = False
        '
        'InserisciRiferimentiDocumenti
        '
        Me.InserisciRiferimentiDocumenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InserisciRiferimentiDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciRiferimentiDocumenti.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciRiferimentiDocumenti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InserisciRiferimentiDocumenti.Location = New System.Drawing.Point(821, 25)
        Me.InserisciRiferimentiDocumenti.Name = "InserisciRiferimentiDocumenti"
        Me.InserisciRiferimentiDocumenti.Size = New System.Drawing.Size(31, 25)
        Me.InserisciRiferimentiDocumenti.TabIndex = 345
        Me.InserisciRiferimentiDocumenti.TabStop = False
        Me.InserisciRiferimentiDocumenti.Text = "»"
        Me.InserisciRiferimentiDocumenti.UseVisualStyleBackColor = True
        '
        'DataRiferimentiDocumenti
        '
        Me.DataRiferimentiDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataRiferimentiDocumenti.Location = New System.Drawing.Point(123, 26)
        Me.DataRiferimentiDocumenti.MaxLength = 10
        Me.DataRiferimentiDocumenti.Multiline = True
        Me.DataRiferimentiDocumenti.Name = "DataRiferimentiDocumenti"
        Me.DataRiferimentiDocumenti.Size = New System.Drawing.Size(87, 23)
        Me.DataRiferimentiDocumenti.TabIndex = 338
        Me.DataRiferimentiDocumenti.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NumeroRiferimentiDocumenti
        '
        Me.NumeroRiferimentiDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroRiferimentiDocumenti.Location = New System.Drawing.Point(211, 26)
        Me.NumeroRiferimentiDocumenti.MaxLength = 20
        Me.NumeroRiferimentiDocumenti.Multiline = True
        Me.NumeroRiferimentiDocumenti.Name = "NumeroRiferimentiDocumenti"
        Me.NumeroRiferimentiDocumenti.Size = New System.Drawing.Size(105, 23)
        Me.NumeroRiferimentiDocumenti.TabIndex = 339
        '
        'CodiceCIGRiferimentiDocumenti
        '
        Me.CodiceCIGRiferimentiDocumenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceCIGRiferimentiDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCIGRiferimentiDocumenti.Location = New System.Drawing.Point(695, 26)
        Me.CodiceCIGRiferimentiDocumenti.MaxLength = 15
        Me.CodiceCIGRiferimentiDocumenti.Multiline = True
        Me.CodiceCIGRiferimentiDocumenti.Name = "CodiceCIGRiferimentiDocumenti"
        Me.CodiceCIGRiferimentiDocumenti.Size = New System.Drawing.Size(98, 23)
        Me.CodiceCIGRiferimentiDocumenti.TabIndex = 343
        '
        'CodiceCUPRiferimentiDocumenti
        '
        Me.CodiceCUPRiferimentiDocumenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceCUPRiferimentiDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCUPRiferimentiDocumenti.Location = New System.Drawing.Point(596, 26)
        Me.CodiceCUPRiferimentiDocumenti.MaxLength = 15
        Me.CodiceCUPRiferimentiDocumenti.Multiline = True
        Me.CodiceCUPRiferimentiDocumenti.Name = "CodiceCUPRiferimentiDocumenti"
        Me.CodiceCUPRiferimentiDocumenti.Size = New System.Drawing.Size(98, 23)
        Me.CodiceCUPRiferimentiDocumenti.TabIndex = 341
        '
        'CodiceCommessaRiferimentiDocumenti
        '
        Me.CodiceCommessaRiferimentiDocumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceCommessaRiferimentiDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCommessaRiferimentiDocumenti.Location = New System.Drawing.Point(317, 26)
        Me.CodiceCommessaRiferimentiDocumenti.MaxLength = 100
        Me.CodiceCommessaRiferimentiDocumenti.Multiline = True
        Me.CodiceCommessaRiferimentiDocumenti.Name = "CodiceCommessaRiferimentiDocumenti"
        Me.CodiceCommessaRiferimentiDocumenti.Size = New System.Drawing.Size(278, 23)
        Me.CodiceCommessaRiferimentiDocumenti.TabIndex = 340
        '
        'CancellaTuttoRiferimentiDocumenti
        '
        Me.CancellaTuttoRiferimentiDocumenti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancellaTuttoRiferimentiDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaTuttoRiferimentiDocumenti.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaTuttoRiferimentiDocumenti.Image = CType(resources.GetObject("CancellaTuttoRiferimentiDocumenti.Image"), System.Drawing.Image)
        Me.CancellaTuttoRiferimentiDocumenti.Location = New System.Drawing.Point(793, 25)
        Me.CancellaTuttoRiferimentiDocumenti.Name = "CancellaTuttoRiferimentiDocumenti"
        Me.CancellaTuttoRiferimentiDocumenti.Size = New System.Drawing.Size(29, 25)
        Me.CancellaTuttoRiferimentiDocumenti.TabIndex = 344
        Me.CancellaTuttoRiferimentiDocumenti.TabStop = False
        Me.CancellaTuttoRiferimentiDocumenti.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.Gray
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(2, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(849, 16)
        Me.Label13.TabIndex = 337
        Me.Label13.Text = "Riferimenti Documenti associati"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrigliaRiferimentiDocumenti
        '
        Me.GrigliaRiferimentiDocumenti.AllowUserToAddRows = False
        Me.GrigliaRiferimentiDocumenti.AllowUserToDeleteRows = False
        Me.GrigliaRiferimentiDocumenti.AllowUserToResizeColumns = False
        Me.GrigliaRiferimentiDocumenti.AllowUserToResizeRows = False
        Me.GrigliaRiferimentiDocumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaRiferimentiDocumenti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaRiferimentiDocumenti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaRiferimentiDocumenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle76.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle76.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaRiferimentiDocumenti.DefaultCellStyle = DataGridViewCellStyle76
        Me.GrigliaRiferimentiDocumenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaRiferimentiDocumenti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaRiferimentiDocumenti.Location = New System.Drawing.Point(2, 50)
        Me.GrigliaRiferimentiDocumenti.MultiSelect = False
        Me.GrigliaRiferimentiDocumenti.Name = "GrigliaRiferimentiDocumenti"
        Me.GrigliaRiferimentiDocumenti.RowHeadersVisible = False
        Me.GrigliaRiferimentiDocumenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaRiferimentiDocumenti.Size = New System.Drawing.Size(849, 183)
        Me.GrigliaRiferimentiDocumenti.TabIndex = 603
        Me.GrigliaRiferimentiDocumenti.TabStop = False
        '
        'GrigliaErrori
        '
        Me.GrigliaErrori.AllowUserToAddRows = False
        Me.GrigliaErrori.AllowUserToDeleteRows = False
        Me.GrigliaErrori.AllowUserToResizeColumns = False
        Me.GrigliaErrori.AllowUserToResizeRows = False
        Me.GrigliaErrori.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaErrori.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GrigliaErrori.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaErrori.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaErrori.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaErrori.ColumnHeadersVisible = False
        Me.GrigliaErrori.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaErrori.GridColor = System.Drawing.Color.White
        Me.GrigliaErrori.Location = New System.Drawing.Point(2, 27)
        Me.GrigliaErrori.Name = "GrigliaErrori"
        Me.GrigliaErrori.RowHeadersVisible = False
        Me.GrigliaErrori.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.White
        Me.GrigliaErrori.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrigliaErrori.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaErrori.Size = New System.Drawing.Size(485, 56)
        Me.GrigliaErrori.TabIndex = 604
        Me.GrigliaErrori.TabStop = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(455, 4)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(35, 31)
        Me.PulsantePerImmagine.TabIndex = 145
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label67)
        Me.GroupBox10.Controls.Add(Me.Label66)
        Me.GroupBox10.Controls.Add(Me.RiferimentoAmministrazioneRighe)
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Controls.Add(Me.EtichettaCodiceArticoloCliente)
        Me.GroupBox10.Location = New System.Drawing.Point(4, 149)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(250, 91)
        Me.GroupBox10.TabIndex = 602
        Me.GroupBox10.TabStop = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Gray
        Me.Label67.Location = New System.Drawing.Point(129, 50)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(59, 15)
        Me.Label67.TabIndex = 166
        Me.Label67.Text = "(2.2.1.15)"
        '
        'Label66
        '
        Me.Label66.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label66.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.Gray
        Me.Label66.Location = New System.Drawing.Point(2, 50)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(246, 16)
        Me.Label66.TabIndex = 165
        Me.Label66.Text = "Rif. Amministrazione"
        '
        'RiferimentoAmministrazioneRighe
        '
        Me.RiferimentoAmministrazioneRighe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RiferimentoAmministrazioneRighe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoAmministrazioneRighe.Location = New System.Drawing.Point(2, 67)
        Me.RiferimentoAmministrazioneRighe.MaxLength = 20
        Me.RiferimentoAmministrazioneRighe.Name = "RiferimentoAmministrazioneRighe"
        Me.RiferimentoAmministrazioneRighe.Size = New System.Drawing.Size(246, 21)
        Me.RiferimentoAmministrazioneRighe.TabIndex = 164
        Me.RiferimentoAmministrazioneRighe.TabStop = False
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Gray
        Me.Label28.Location = New System.Drawing.Point(2, 8)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(246, 16)
        Me.Label28.TabIndex = 147
        Me.Label28.Text = "Etichetta Codice Articolo"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.ImmaginePallino)
        Me.GroupBox21.Controls.Add(Me.Label11)
        Me.GroupBox21.Controls.Add(Me.GrigliaErrori)
        Me.GroupBox21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox21.Location = New System.Drawing.Point(4, 236)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(489, 86)
        Me.GroupBox21.TabIndex = 604
        Me.GroupBox21.TabStop = False
        '
        'ImmaginePallino
        '
        Me.ImmaginePallino.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImmaginePallino.Image = CType(resources.GetObject("ImmaginePallino.Image"), System.Drawing.Image)
        Me.ImmaginePallino.Location = New System.Drawing.Point(237, 37)
        Me.ImmaginePallino.Name = "ImmaginePallino"
        Me.ImmaginePallino.Size = New System.Drawing.Size(14, 12)
        Me.ImmaginePallino.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmaginePallino.TabIndex = 606
        Me.ImmaginePallino.TabStop = False
        Me.ImmaginePallino.Visible = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(2, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(485, 16)
        Me.Label11.TabIndex = 331
        Me.Label11.Text = "Non sono stati riscontrati errori ..."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RegimeFiscale
        '
        Me.RegimeFiscale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RegimeFiscale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RegimeFiscale.Enabled = False
        Me.RegimeFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegimeFiscale.FormattingEnabled = True
        Me.RegimeFiscale.IntegralHeight = False
        Me.RegimeFiscale.Items.AddRange(New Object() {"RF01 - Ordinario", "RF02 - Contribuenti minimi (art.1, c.96-117, L. 244/07)", "RF04 - Agricoltura e attività connesse e pesca (artt.34 e 34-bis, DPR 633/72)", "RF05 - Vendita sali e tabacchi (art.74, c.1, DPR. 633/72)", "RF06 - Commercio fiammiferi (art.74, c.1, DPR 633/72)", "RF07 - Editoria (art.74, c.1, DPR 633/72)", "RF08 - Gestione servizi telefonia pubblica (art.74, c.1, DPR 633/72)", "RF09 - Rivendita documenti di trasporto pubblico e di sosta (art.74, c.1, DPR 633/72)", "RF10 - Intrattenimenti, giochi e altre attività di cui alla tariffa allegata al DPR 640/7" & _
                "2 (art.74, c.6, DPR 633/72)", "RF11 - Agenzie viaggi e turismo (art.74-ter, DPR 633/72)", "RF12 - Agriturismo (art.5, c.2, L. 413/91)", "RF13 - Vendite a domicilio (art.25-bis, c.6, DPR 600/73)", "RF14 - Rivendita beni usati, oggetti d’arte, d’antiquariato o da collezione (art.36, DL 41/95)", "RF15 - Agenzie di vendite all’asta di oggetti d’arte, antiquariato o da collezione (art.40-bis, DL 41/95)", "RF16 - IVA per cassa P.A. (art.6, c.5, DPR 633/72)", "RF17 - IVA per cassa soggetti con vol. d’affari inferiore ad" & _
                " euro 200.000 (art.7, DL 185/2008)", "RF18 - Altro", "RF19 - Regime forfettario (art.1, c.54-89, L. 190/2014)"})
        Me.RegimeFiscale.Location = New System.Drawing.Point(2, 26)
        Me.RegimeFiscale.Name = "RegimeFiscale"
        Me.RegimeFiscale.Size = New System.Drawing.Size(485, 23)
        Me.RegimeFiscale.TabIndex = 333
        Me.RegimeFiscale.TabStop = False
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.LabelRegimeFiscale)
        Me.GroupBox23.Controls.Add(Me.RegimeFiscale)
        Me.GroupBox23.Controls.Add(Me.Label34)
        Me.GroupBox23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox23.Location = New System.Drawing.Point(4, 101)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(489, 52)
        Me.GroupBox23.TabIndex = 605
        Me.GroupBox23.TabStop = False
        '
        'LabelRegimeFiscale
        '
        Me.LabelRegimeFiscale.AutoSize = True
        Me.LabelRegimeFiscale.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelRegimeFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRegimeFiscale.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelRegimeFiscale.Location = New System.Drawing.Point(145, 9)
        Me.LabelRegimeFiscale.Name = "LabelRegimeFiscale"
        Me.LabelRegimeFiscale.Size = New System.Drawing.Size(24, 15)
        Me.LabelRegimeFiscale.TabIndex = 334
        Me.LabelRegimeFiscale.Text = "(...)"
        '
        'Label34
        '
        Me.Label34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Gray
        Me.Label34.Location = New System.Drawing.Point(2, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(485, 16)
        Me.Label34.TabIndex = 331
        Me.Label34.Text = "Regime Fiscale Cedente"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LanvaNix_Hub1
        '
        Me.LanvaNix_Hub1.Credentials = Nothing
        Me.LanvaNix_Hub1.Url = "https://testfe.welretec.com/lanvanix_hub.asmx"
        Me.LanvaNix_Hub1.UseDefaultCredentials = False
        '
        'F_EsportazioneInvioXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(862, 608)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PulsantePerImmagine)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.GroupBox22)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox23)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox21)
        Me.Controls.Add(Me.GroupBox8)
        Me.MaximumSize = New System.Drawing.Size(878, 647)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(878, 647)
        Me.Name = "F_EsportazioneInvioXML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Esportazione Invio XML"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.GrigliaAltriDati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Righe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBoxSpeseIncasso.ResumeLayout(False)
        Me.GroupBoxSpeseIncasso.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.PanelInserimentoManualeScadenze.ResumeLayout(False)
        Me.PanelInserimentoManualeScadenze.PerformLayout()
        CType(Me.GrigliaScadenze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBoxIntestatario.ResumeLayout(False)
        Me.GroupBoxIntestatario.PerformLayout()
        Me.GroupBoxDestinazione.ResumeLayout(False)
        Me.GroupBoxDestinazione.PerformLayout()
        CType(Me.GrigliaIvaDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBoxRitenuta.ResumeLayout(False)
        Me.GroupBoxRitenuta.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        CType(Me.InfoEnasarco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBoxEnasarco.ResumeLayout(False)
        Me.GroupBoxEnasarco.PerformLayout()
        Me.GroupBoxStatoInvioFE.ResumeLayout(False)
        Me.GroupBoxStatoInvioFE.PerformLayout()
        Me.GroupBoxBancaPropria.ResumeLayout(False)
        Me.GroupBoxBancaPropria.PerformLayout()
        Me.GroupBoxBancaCliente.ResumeLayout(False)
        Me.GroupBoxBancaCliente.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBoxAltriDatiGestionali.ResumeLayout(False)
        Me.GroupBoxAltriDatiGestionali.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.GrigliaRiferimenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBoxCodiceRitenutaEnasarco.ResumeLayout(False)
        Me.GroupBoxCodiceRitenutaEnasarco.PerformLayout()
        CType(Me.InfoCausalePagamento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBoxDatiAccompagnatori.ResumeLayout(False)
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.InformazioniNature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.GrigliaCollegamentiRigheRiferimentiDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaRiferimentiDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaErrori, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.ImmaginePallino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
