Partial Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SchedaAssistenza))
        Me.AggiornaAnagraficaWebService.Location = New System.Drawing.Point(116, 143)
        Me.AggiornaAnagraficaWebService.Name = "AggiornaAnagraficaWebService"
        Me.AggiornaAnagraficaWebService.Size = New System.Drawing.Size(26, 23)
        Me.AggiornaAnagraficaWebService.TabIndex = 367
        Me.AggiornaAnagraficaWebService.TabStop = False
        Me.AggiornaAnagraficaWebService.UseVisualStyleBackColor = True
        Me.AggiornaAnagraficaWebService.Visible = False
        '
        'LabelNome
        '
        Me.LabelNome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNome.BackColor = System.Drawing.SystemColors.Info
        Me.LabelNome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNome.ForeColor = System.Drawing.Color.LightGray
        Me.LabelNome.Location = New System.Drawing.Point(176, 234)
        Me.LabelNome.Name = "LabelNome"
        Me.LabelNome.Size = New System.Drawing.Size(175, NumColCodiceMagazzino)
        Me.LabelNome.TabIndex = 366
        Me.LabelNome.Text = "Nome ..."
        '
        'LabelCognome
        '
        Me.LabelCognome.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCognome.BackColor = System.Drawing.SystemColors.Info
        Me.LabelCognome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCognome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCognome.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCognome.Location = New System.Drawing.Point(5, 230)
        Me.LabelCognome.Name = "LabelCognome"
        Me.LabelCognome.Size = New System.Drawing.Size(166, NumColCodiceMagazzino)
        Me.LabelCognome.TabIndex = 365
        Me.LabelCognome.Text = "Cognome ..."
        '
        'Nome
        '
        Me.Nome.BackColor = System.Drawing.SystemColors.Info
        Me.Nome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nome.Location = New System.Drawing.Point(174, 231)
        Me.Nome.MaxLength = 255
        Me.Nome.Multiline = True
        Me.Nome.Name = "Nome"
        Me.Nome.Size = New System.Drawing.Size(179, 23)
        Me.Nome.TabIndex = 2
        Me.Nome.TabStop = False
        '
        'Cognome
        '
        Me.Cognome.BackColor = System.Drawing.SystemColors.Info
        Me.Cognome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cognome.Location = New System.Drawing.Point(3, 227)
        Me.Cognome.MaxLength = 255
        Me.Cognome.Multiline = True
        Me.Cognome.Name = "Cognome"
        Me.Cognome.Size = New System.Drawing.Size(170, 23)
        Me.Cognome.TabIndex = 1
        Me.Cognome.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(183, 31)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(NumColSeriale, NumColImponibile)
        Me.Label30.TabIndex = 362
        Me.Label30.Text = "/"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(82, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(NumColSeriale, NumColImponibile)
        Me.Label17.TabIndex = 361
        Me.Label17.Text = "/"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Location = New System.Drawing.Point(2, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(376, 3)
        Me.Panel2.TabIndex = 357
        '
        'UtentePrivato
        '
        Me.UtentePrivato.AutoSize = True
        Me.UtentePrivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UtentePrivato.Location = New System.Drawing.Point(109, 29)
        Me.UtentePrivato.Name = "UtentePrivato"
        Me.UtentePrivato.Size = New System.Drawing.Size(62, 19)
        Me.UtentePrivato.TabIndex = 360
        Me.UtentePrivato.Text = "Privato"
        Me.UtentePrivato.UseVisualStyleBackColor = True
        '
        'PubblicaAmministrazione
        '
        Me.PubblicaAmministrazione.AutoSize = True
        Me.PubblicaAmministrazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PubblicaAmministrazione.Location = New System.Drawing.Point(212, 29)
        Me.PubblicaAmministrazione.Name = "PubblicaAmministrazione"
        Me.PubblicaAmministrazione.Size = New System.Drawing.Size(167, 19)
        Me.PubblicaAmministrazione.TabIndex = 359
        Me.PubblicaAmministrazione.Text = "Pubblica Amministrazione"
        Me.PubblicaAmministrazione.UseVisualStyleBackColor = True
        '
        'AziendaPrivata
        '
        Me.AziendaPrivata.AutoSize = True
        Me.AziendaPrivata.Checked = True
        Me.AziendaPrivata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AziendaPrivata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AziendaPrivata.Location = New System.Drawing.Point(6, 29)
        Me.AziendaPrivata.Name = "AziendaPrivata"
        Me.AziendaPrivata.Size = New System.Drawing.Size(70, 19)
        Me.AziendaPrivata.TabIndex = 358
        Me.AziendaPrivata.TabStop = True
        Me.AziendaPrivata.Text = "Azienda"
        Me.AziendaPrivata.UseVisualStyleBackColor = True
        '
        'CercaAnagrafica
        '
        Me.CercaAnagrafica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CercaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaAnagrafica.ForeColor = System.Drawing.Color.Black
        Me.CercaAnagrafica.Image = CType(resources.GetObject("CercaAnagrafica.Image"), System.Drawing.Image)
        Me.CercaAnagrafica.Location = New System.Drawing.Point(353, 75)
        Me.CercaAnagrafica.Name = "CercaAnagrafica"
        Me.CercaAnagrafica.Size = New System.Drawing.Size(26, 25)
        Me.CercaAnagrafica.TabIndex = 356
        Me.CercaAnagrafica.TabStop = False
        Me.CercaAnagrafica.UseVisualStyleBackColor = True
        '
        'LabelCodiceAnagrafica
        '
        Me.LabelCodiceAnagrafica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceAnagrafica.BackColor = System.Drawing.SystemColors.Info
        Me.LabelCodiceAnagrafica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceAnagrafica.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCodiceAnagrafica.Location = New System.Drawing.Point(4, 56)
        Me.LabelCodiceAnagrafica.Name = "LabelCodiceAnagrafica"
        Me.LabelCodiceAnagrafica.Size = New System.Drawing.Size(96, NumColCodiceMagazzino)
        Me.LabelCodiceAnagrafica.TabIndex = 355
        Me.LabelCodiceAnagrafica.Text = "Codice ..."
        '
        'CapTrovato
        '
        Me.CapTrovato.BackColor = System.Drawing.SystemColors.Info
        Me.CapTrovato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapTrovato.Location = New System.Drawing.Point(3, 102)
        Me.CapTrovato.Name = "CapTrovato"
        Me.CapTrovato.Size = New System.Drawing.Size(42, 21)
        Me.CapTrovato.TabIndex = 112
        Me.CapTrovato.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CapTrovato.Visible = False
        '
        'LabelNazione
        '
        Me.LabelNazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNazione.BackColor = System.Drawing.Color.White
        Me.LabelNazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelNazione.Location = New System.Drawing.Point(295, 124)
        Me.LabelNazione.Name = "LabelNazione"
        Me.LabelNazione.Size = New System.Drawing.Size(80, NumColCodiceMagazzino)
        Me.LabelNazione.TabIndex = 352
        Me.LabelNazione.Text = "Sigla Naz."
        '
        'LabelProvincia
        '
        Me.LabelProvincia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelProvincia.BackColor = System.Drawing.Color.White
        Me.LabelProvincia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelProvincia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProvincia.ForeColor = System.Drawing.Color.LightGray
        Me.LabelProvincia.Location = New System.Drawing.Point(268, 124)
        Me.LabelProvincia.Name = "LabelProvincia"
        Me.LabelProvincia.Size = New System.Drawing.Size(23, NumColCodiceMagazzino)
        Me.LabelProvincia.TabIndex = 351
        Me.LabelProvincia.Text = "Pr"
        '
        'LabelComune
        '
        Me.LabelComune.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelComune.BackColor = System.Drawing.Color.White
        Me.LabelComune.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelComune.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelComune.ForeColor = System.Drawing.Color.LightGray
        Me.LabelComune.Location = New System.Drawing.Point(47, 124)
        Me.LabelComune.Name = "LabelComune"
        Me.LabelComune.Size = New System.Drawing.Size(218, NumColCodiceMagazzino)
        Me.LabelComune.TabIndex = 350
        Me.LabelComune.Text = "Comune ..."
        '
        'LabelCap
        '
        Me.LabelCap.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCap.BackColor = System.Drawing.Color.White
        Me.LabelCap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCap.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCap.Location = New System.Drawing.Point(4, 124)
        Me.LabelCap.Name = "LabelCap"
        Me.LabelCap.Size = New System.Drawing.Size(38, NumColCodiceMagazzino)
        Me.LabelCap.TabIndex = 349
        Me.LabelCap.Text = "Cap"
        '
        'AnnullaIncolla
        '
        Me.AnnullaIncolla.BackColor = System.Drawing.SystemColors.Control
        Me.AnnullaIncolla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AnnullaIncolla.Image = CType(resources.GetObject("AnnullaIncolla.Image"), System.Drawing.Image)
        Me.AnnullaIncolla.Location = New System.Drawing.Point(272, 55)
        Me.AnnullaIncolla.Name = "AnnullaIncolla"
        Me.AnnullaIncolla.Size = New System.Drawing.Size(16, 16)
        Me.AnnullaIncolla.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.AnnullaIncolla.TabIndex = 178
        Me.AnnullaIncolla.TabStop = False
        Me.AnnullaIncolla.Visible = False
        '
        'CopiaInDestinazione
        '
        Me.CopiaInDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CopiaInDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopiaInDestinazione.Image = CType(resources.GetObject("CopiaInDestinazione.Image"), System.Drawing.Image)
        Me.CopiaInDestinazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CopiaInDestinazione.Location = New System.Drawing.Point(292, 53)
        Me.CopiaInDestinazione.Name = "CopiaInDestinazione"
        Me.CopiaInDestinazione.Size = New System.Drawing.Size(87, 23)
        Me.CopiaInDestinazione.TabIndex = 124
        Me.CopiaInDestinazione.TabStop = False
        Me.CopiaInDestinazione.UseVisualStyleBackColor = True
        '
        'LabelCodiceFiscale
        '
        Me.LabelCodiceFiscale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceFiscale.BackColor = System.Drawing.Color.White
        Me.LabelCodiceFiscale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceFiscale.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCodiceFiscale.Location = New System.Drawing.Point(143, 146)
        Me.LabelCodiceFiscale.Name = "LabelCodiceFiscale"
        Me.LabelCodiceFiscale.Size = New System.Drawing.Size(148, NumColCodiceMagazzino)
        Me.LabelCodiceFiscale.TabIndex = 348
        Me.LabelCodiceFiscale.Text = "Codice Fiscale"
        '
        'ResetCampiAnagrafica
        '
        Me.ResetCampiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiAnagrafica.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiAnagrafica.Image = CType(resources.GetObject("ResetCampiAnagrafica.Image"), System.Drawing.Image)
        Me.ResetCampiAnagrafica.Location = New System.Drawing.Point(126, 53)
        Me.ResetCampiAnagrafica.Name = "ResetCampiAnagrafica"
        Me.ResetCampiAnagrafica.Size = New System.Drawing.Size(25, 23)
        Me.ResetCampiAnagrafica.TabIndex = 121
        Me.ResetCampiAnagrafica.TabStop = False
        Me.ResetCampiAnagrafica.UseVisualStyleBackColor = True
        '
        'LabelPartitaIva
        '
        Me.LabelPartitaIva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPartitaIva.BackColor = System.Drawing.Color.White
        Me.LabelPartitaIva.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPartitaIva.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPartitaIva.Location = New System.Drawing.Point(4, 146)
        Me.LabelPartitaIva.Name = "LabelPartitaIva"
        Me.LabelPartitaIva.Size = New System.Drawing.Size(135, NumColCodiceMagazzino)
        Me.LabelPartitaIva.TabIndex = 347
        Me.LabelPartitaIva.Text = "Partita Iva ..."
        '
        'ApriSchedaAnagrafica
        '
        Me.ApriSchedaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriSchedaAnagrafica.Image = CType(resources.GetObject("ApriSchedaAnagrafica.Image"), System.Drawing.Image)
        Me.ApriSchedaAnagrafica.Location = New System.Drawing.Point(102, 53)
        Me.ApriSchedaAnagrafica.Name = "ApriSchedaAnagrafica"
        Me.ApriSchedaAnagrafica.Size = New System.Drawing.Size(25, 23)
        Me.ApriSchedaAnagrafica.TabIndex = 120
        Me.ApriSchedaAnagrafica.TabStop = False
        Me.ApriSchedaAnagrafica.UseVisualStyleBackColor = True
        '
        'IncollaAnagrafica
        '
        Me.IncollaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IncollaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IncollaAnagrafica.Image = CType(resources.GetObject("IncollaAnagrafica.Image"), System.Drawing.Image)
        Me.IncollaAnagrafica.Location = New System.Drawing.Point(150, 53)
        Me.IncollaAnagrafica.Name = "IncollaAnagrafica"
        Me.IncollaAnagrafica.Size = New System.Drawing.Size(143, 23)
        Me.IncollaAnagrafica.TabIndex = 125
        Me.IncollaAnagrafica.TabStop = False
        Me.IncollaAnagrafica.UseVisualStyleBackColor = True
        Me.IncollaAnagrafica.Visible = False
        '
        'LabelPEC
        '
        Me.LabelPEC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPEC.BackColor = System.Drawing.Color.White
        Me.LabelPEC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPEC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPEC.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPEC.Location = New System.Drawing.Point(4, 168)
        Me.LabelPEC.Name = "LabelPEC"
        Me.LabelPEC.Size = New System.Drawing.Size(176, NumColCodiceMagazzino)
        Me.LabelPEC.TabIndex = 346
        Me.LabelPEC.Text = "PEC ..."
        '
        'LabelCodiceUfficio
        '
        Me.LabelCodiceUfficio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceUfficio.BackColor = System.Drawing.Color.White
        Me.LabelCodiceUfficio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceUfficio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceUfficio.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCodiceUfficio.Location = New System.Drawing.Point(295, 146)
        Me.LabelCodiceUfficio.Name = "LabelCodiceUfficio"
        Me.LabelCodiceUfficio.Size = New System.Drawing.Size(80, NumColCodiceMagazzino)
        Me.LabelCodiceUfficio.TabIndex = 345
        Me.LabelCodiceUfficio.Text = "Codice Sdi ..."
        '
        'LabelCampoAltro
        '
        Me.LabelCampoAltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampoAltro.BackColor = System.Drawing.Color.White
        Me.LabelCampoAltro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampoAltro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampoAltro.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCampoAltro.Location = New System.Drawing.Point(5, 190)
        Me.LabelCampoAltro.Name = "LabelCampoAltro"
        Me.LabelCampoAltro.Size = New System.Drawing.Size(175, NumColCodiceMagazzino)
        Me.LabelCampoAltro.TabIndex = 344
        Me.LabelCampoAltro.Text = "Altro ..."
        '
        'Comune
        '
        Me.Comune.BackColor = System.Drawing.Color.White
        Me.Comune.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comune.Location = New System.Drawing.Point(46, 122)
        Me.Comune.MaxLength = 255
        Me.Comune.Name = "Comune"
        Me.Comune.Size = New System.Drawing.Size(220, 21)
        Me.Comune.TabIndex = 5
        '
        'Provincia
        '
        Me.Provincia.BackColor = System.Drawing.Color.White
        Me.Provincia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Provincia.Location = New System.Drawing.Point(267, 122)
        Me.Provincia.MaxLength = 255
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Size = New System.Drawing.Size(26, 21)
        Me.Provincia.TabIndex = 6
        Me.Provincia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Stato
        '
        Me.Stato.BackColor = System.Drawing.Color.White
        Me.Stato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stato.Location = New System.Drawing.Point(294, 122)
        Me.Stato.MaxLength = 255
        Me.Stato.Name = "Stato"
        Me.Stato.Size = New System.Drawing.Size(84, 21)
        Me.Stato.TabIndex = 7
        '
        'ComuneTrovato
        '
        Me.ComuneTrovato.BackColor = System.Drawing.SystemColors.Info
        Me.ComuneTrovato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneTrovato.Location = New System.Drawing.Point(46, 102)
        Me.ComuneTrovato.Name = "ComuneTrovato"
        Me.ComuneTrovato.Size = New System.Drawing.Size(220, 21)
        Me.ComuneTrovato.TabIndex = 111
        Me.ComuneTrovato.Visible = False
        '
        'ProvinciaTrovata
        '
        Me.ProvinciaTrovata.BackColor = System.Drawing.SystemColors.Info
        Me.ProvinciaTrovata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaTrovata.Location = New System.Drawing.Point(267, 102)
        Me.ProvinciaTrovata.Name = "ProvinciaTrovata"
        Me.ProvinciaTrovata.Size = New System.Drawing.Size(26, 21)
        Me.ProvinciaTrovata.TabIndex = 113
        Me.ProvinciaTrovata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ProvinciaTrovata.Visible = False
        '
        'Altro
        '
        Me.Altro.BackColor = System.Drawing.Color.White
        Me.Altro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altro.Location = New System.Drawing.Point(3, 188)
        Me.Altro.MaxLength = 255
        Me.Altro.Name = "Altro"
        Me.Altro.Size = New System.Drawing.Size(180, 21)
        Me.Altro.TabIndex = NumColArticolo
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.SystemColors.Info
        Me.CodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(3, 54)
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(99, 21)
        Me.CodiceAnagrafica.TabIndex = 0
        '
        'Cap
        '
        Me.Cap.BackColor = System.Drawing.Color.White
        Me.Cap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cap.Location = New System.Drawing.Point(3, 122)
        Me.Cap.MaxLength = 255
        Me.Cap.Name = "Cap"
        Me.Cap.Size = New System.Drawing.Size(42, 21)
        Me.Cap.TabIndex = 4
        Me.Cap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PartitaIva
        '
        Me.PartitaIva.BackColor = System.Drawing.Color.White
        Me.PartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIva.Location = New System.Drawing.Point(3, 144)
        Me.PartitaIva.MaxLength = 255
        Me.PartitaIva.Name = "PartitaIva"
        Me.PartitaIva.Size = New System.Drawing.Size(138, 21)
        Me.PartitaIva.TabIndex = 8
        '
        'CodiceUfficio
        '
        Me.CodiceUfficio.BackColor = System.Drawing.Color.White
        Me.CodiceUfficio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceUfficio.Location = New System.Drawing.Point(294, 144)
        Me.CodiceUfficio.MaxLength = 7
        Me.CodiceUfficio.Name = "CodiceUfficio"
        Me.CodiceUfficio.Size = New System.Drawing.Size(84, 21)
        Me.CodiceUfficio.TabIndex = NumColSeriale
        '
        'PEC
        '
        Me.PEC.BackColor = System.Drawing.Color.White
        Me.PEC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PEC.Location = New System.Drawing.Point(3, 166)
        Me.PEC.MaxLength = 255
        Me.PEC.Name = "PEC"
        Me.PEC.Size = New System.Drawing.Size(180, 21)
        Me.PEC.TabIndex = NumColSu
        '
        'CodiceFiscale
        '
        Me.CodiceFiscale.BackColor = System.Drawing.Color.White
        Me.CodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFiscale.Location = New System.Drawing.Point(142, 144)
        Me.CodiceFiscale.MaxLength = 255
        Me.CodiceFiscale.Name = "CodiceFiscale"
        Me.CodiceFiscale.Size = New System.Drawing.Size(151, 21)
        Me.CodiceFiscale.TabIndex = 9
        '
        'LabelIndirizzo
        '
        Me.LabelIndirizzo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIndirizzo.BackColor = System.Drawing.Color.White
        Me.LabelIndirizzo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIndirizzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndirizzo.ForeColor = System.Drawing.Color.LightGray
        Me.LabelIndirizzo.Location = New System.Drawing.Point(4, 102)
        Me.LabelIndirizzo.Name = "LabelIndirizzo"
        Me.LabelIndirizzo.Size = New System.Drawing.Size(371, NumColCodiceMagazzino)
        Me.LabelIndirizzo.TabIndex = 353
        Me.LabelIndirizzo.Text = "Indirizzo ..."
        '
        'Indirizzo
        '
        Me.Indirizzo.BackColor = System.Drawing.Color.White
        Me.Indirizzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indirizzo.Location = New System.Drawing.Point(3, 100)
        Me.Indirizzo.MaxLength = 255
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Size = New System.Drawing.Size(375, 21)
        Me.Indirizzo.TabIndex = 3
        '
        'LabelRagioneSociale
        '
        Me.LabelRagioneSociale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelRagioneSociale.BackColor = System.Drawing.SystemColors.Info
        Me.LabelRagioneSociale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRagioneSociale.ForeColor = System.Drawing.Color.LightGray
        Me.LabelRagioneSociale.Location = New System.Drawing.Point(4, 79)
        Me.LabelRagioneSociale.Name = "LabelRagioneSociale"
        Me.LabelRagioneSociale.Size = New System.Drawing.Size(343, 19)
        Me.LabelRagioneSociale.TabIndex = 354
        Me.LabelRagioneSociale.Text = "Ragione Sociale ..."
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.SystemColors.Info
        Me.RagioneSociale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.ItemHeight = NumColImponibile
        Me.RagioneSociale.Location = New System.Drawing.Point(3, 76)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(350, 23)
        Me.RagioneSociale.TabIndex = 1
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
        Me.Label5.Size = New System.Drawing.Size(377, NumColCodiceMagazzino)
        Me.Label5.TabIndex = 368
        Me.Label5.Text = "Intestatario"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxss
        '
        Me.GroupBoxss.Controls.Add(Me.PictureBox1)
        Me.GroupBoxss.Controls.Add(Me.LabelCodiceIvaAssociatoAnagrafica)
        Me.GroupBoxss.Location = New System.Drawing.Point(184, 182)
        Me.GroupBoxss.Name = "GroupBoxss"
        Me.GroupBoxss.Size = New System.Drawing.Size(193, 28)
        Me.GroupBoxss.TabIndex = 352
        Me.GroupBoxss.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 352
        Me.PictureBox1.TabStop = False
        '
        'LabelCodiceIvaAssociatoAnagrafica
        '
        Me.LabelCodiceIvaAssociatoAnagrafica.AutoSize = True
        Me.LabelCodiceIvaAssociatoAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceIvaAssociatoAnagrafica.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelCodiceIvaAssociatoAnagrafica.Location = New System.Drawing.Point(21, NumColSeriale)
        Me.LabelCodiceIvaAssociatoAnagrafica.Name = "LabelCodiceIvaAssociatoAnagrafica"
        Me.LabelCodiceIvaAssociatoAnagrafica.Size = New System.Drawing.Size(94, NumColImponibile)
        Me.LabelCodiceIvaAssociatoAnagrafica.TabIndex = 351
        Me.LabelCodiceIvaAssociatoAnagrafica.Text = "Codice IVA: E33"
        Me.LabelCodiceIvaAssociatoAnagrafica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelCodiceIvaAssociatoAnagrafica.Visible = False
        '
        'GroupBoxDestinazione
        '
        Me.GroupBoxDestinazione.Controls.Add(Me.CodiceDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelZonaDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.ZonaDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.Label4)
        Me.GroupBoxDestinazione.Controls.Add(Me.IndiceDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.ComuniTrovati2)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelNoteDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelTelefonoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelStatoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelProvinciaDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelComuneDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelCapDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelRagioneSocialeDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.RagioneSocialeDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.ResetCampiDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.StampaFoglioAdesivoPerPacchi)
        Me.GroupBoxDestinazione.Controls.Add(Me.ComuneTrovato2)
        Me.GroupBoxDestinazione.Controls.Add(Me.CapTrovato2)
        Me.GroupBoxDestinazione.Controls.Add(Me.ProvinciaTrovata2)
        Me.GroupBoxDestinazione.Controls.Add(Me.NoteDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.ProvinciaDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.ComuneDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.TelefonoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.StatoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.CapDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.LabelIndirizzoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.IndirizzoDestinazione)
        Me.GroupBoxDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDestinazione.Location = New System.Drawing.Point(624, 54)
        Me.GroupBoxDestinazione.Name = "GroupBoxDestinazione"
        Me.GroupBoxDestinazione.Size = New System.Drawing.Size(381, 214)
        Me.GroupBoxDestinazione.TabIndex = 348
        Me.GroupBoxDestinazione.TabStop = False
        '
        'CodiceDestinazione
        '
        Me.CodiceDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceDestinazione.Enabled = False
        Me.CodiceDestinazione.Location = New System.Drawing.Point(2, 28)
        Me.CodiceDestinazione.Multiline = True
        Me.CodiceDestinazione.Name = "CodiceDestinazione"
        Me.CodiceDestinazione.Size = New System.Drawing.Size(56, 23)
        Me.CodiceDestinazione.TabIndex = 366
        '
        'LabelZonaDestinazione
        '
        Me.LabelZonaDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelZonaDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelZonaDestinazione.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelZonaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelZonaDestinazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelZonaDestinazione.Location = New System.Drawing.Point(3, 120)
        Me.LabelZonaDestinazione.Name = "LabelZonaDestinazione"
        Me.LabelZonaDestinazione.Size = New System.Drawing.Size(374, NumColCodiceMagazzino)
        Me.LabelZonaDestinazione.TabIndex = 365
        Me.LabelZonaDestinazione.Text = "Zona ..."
        '
        'ZonaDestinazione
        '
        Me.ZonaDestinazione.BackColor = System.Drawing.Color.White
        Me.ZonaDestinazione.Enabled = False
        Me.ZonaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZonaDestinazione.Location = New System.Drawing.Point(2, 118)
        Me.ZonaDestinazione.MaxLength = 255
        Me.ZonaDestinazione.Name = "ZonaDestinazione"
        Me.ZonaDestinazione.Size = New System.Drawing.Size(377, 21)
        Me.ZonaDestinazione.TabIndex = 31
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
        Me.Label4.Size = New System.Drawing.Size(377, NumColCodiceMagazzino)
        Me.Label4.TabIndex = 363
        Me.Label4.Text = "Presso"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IndiceDestinazione
        '
        Me.IndiceDestinazione.BackColor = System.Drawing.Color.Red
        Me.IndiceDestinazione.FormattingEnabled = True
        Me.IndiceDestinazione.Location = New System.Drawing.Point(326, 177)
        Me.IndiceDestinazione.Name = "IndiceDestinazione"
        Me.IndiceDestinazione.Size = New System.Drawing.Size(48, 23)
        Me.IndiceDestinazione.TabIndex = 179
        Me.IndiceDestinazione.TabStop = False
        Me.IndiceDestinazione.Visible = False
        '
        'ComuniTrovati2
        '
        Me.ComuniTrovati2.BackColor = System.Drawing.SystemColors.Info
        Me.ComuniTrovati2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ComuniTrovati2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuniTrovati2.FormattingEnabled = True
        Me.ComuniTrovati2.ItemHeight = NumColImponibile
        Me.ComuniTrovati2.Location = New System.Drawing.Point(59, 28)
        Me.ComuniTrovati2.Name = "ComuniTrovati2"
        Me.ComuniTrovati2.Size = New System.Drawing.Size(278, 47)
        Me.ComuniTrovati2.TabIndex = 175
        Me.ComuniTrovati2.Visible = False
        '
        'LabelNoteDestinazione
        '
        Me.LabelNoteDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNoteDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelNoteDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNoteDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNoteDestinazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelNoteDestinazione.Location = New System.Drawing.Point(4, 144)
        Me.LabelNoteDestinazione.Name = "LabelNoteDestinazione"
        Me.LabelNoteDestinazione.Size = New System.Drawing.Size(374, 64)
        Me.LabelNoteDestinazione.TabIndex = 362
        Me.LabelNoteDestinazione.Text = "Note ..."
        '
        'LabelTelefonoDestinazione
        '
        Me.LabelTelefonoDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTelefonoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelTelefonoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelTelefonoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTelefonoDestinazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelTelefonoDestinazione.Location = New System.Drawing.Point(198, 98)
        Me.LabelTelefonoDestinazione.Name = "LabelTelefonoDestinazione"
        Me.LabelTelefonoDestinazione.Size = New System.Drawing.Size(177, NumColCodiceMagazzino)
        Me.LabelTelefonoDestinazione.TabIndex = 361
        Me.LabelTelefonoDestinazione.Text = "Telefono ..."
        '
        'LabelStatoDestinazione
        '
        Me.LabelStatoDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelStatoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelStatoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelStatoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatoDestinazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelStatoDestinazione.Location = New System.Drawing.Point(3, 98)
        Me.LabelStatoDestinazione.Name = "LabelStatoDestinazione"
        Me.LabelStatoDestinazione.Size = New System.Drawing.Size(190, NumColCodiceMagazzino)
        Me.LabelStatoDestinazione.TabIndex = 360
        Me.LabelStatoDestinazione.Text = "Nazione ..."
        '
        'LabelProvinciaDestinazione
        '
        Me.LabelProvinciaDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelProvinciaDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelProvinciaDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelProvinciaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProvinciaDestinazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelProvinciaDestinazione.Location = New System.Drawing.Point(339, 76)
        Me.LabelProvinciaDestinazione.Name = "LabelProvinciaDestinazione"
        Me.LabelProvinciaDestinazione.Size = New System.Drawing.Size(36, NumColCodiceMagazzino)
        Me.LabelProvinciaDestinazione.TabIndex = 359
        Me.LabelProvinciaDestinazione.Text = "Pr"
        '
        'LabelComuneDestinazione
        '
        Me.LabelComuneDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelComuneDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelComuneDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelComuneDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelComuneDestinazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelComuneDestinazione.Location = New System.Drawing.Point(61, 76)
        Me.LabelComuneDestinazione.Name = "LabelComuneDestinazione"
        Me.LabelComuneDestinazione.Size = New System.Drawing.Size(272, NumColCodiceMagazzino)
        Me.LabelComuneDestinazione.TabIndex = 358
        Me.LabelComuneDestinazione.Text = "Comune ..."
        '
        'LabelCapDestinazione
        '
        Me.LabelCapDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCapDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelCapDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCapDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCapDestinazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCapDestinazione.Location = New System.Drawing.Point(4, 76)
        Me.LabelCapDestinazione.Name = "LabelCapDestinazione"
        Me.LabelCapDestinazione.Size = New System.Drawing.Size(53, NumColCodiceMagazzino)
        Me.LabelCapDestinazione.TabIndex = 357
        Me.LabelCapDestinazione.Text = "Cap"
        '
        'LabelRagioneSocialeDestinazione
        '
        Me.LabelRagioneSocialeDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelRagioneSocialeDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelRagioneSocialeDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRagioneSocialeDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRagioneSocialeDestinazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelRagioneSocialeDestinazione.Location = New System.Drawing.Point(62, 31)
        Me.LabelRagioneSocialeDestinazione.Name = "LabelRagioneSocialeDestinazione"
        Me.LabelRagioneSocialeDestinazione.Size = New System.Drawing.Size(249, 19)
        Me.LabelRagioneSocialeDestinazione.TabIndex = 355
        Me.LabelRagioneSocialeDestinazione.Text = "Ragione Sociale ..."
        '
        'RagioneSocialeDestinazione
        '
        Me.RagioneSocialeDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RagioneSocialeDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeDestinazione.FormattingEnabled = True
        Me.RagioneSocialeDestinazione.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSocialeDestinazione.IntegralHeight = False
        Me.RagioneSocialeDestinazione.ItemHeight = NumColImponibile
        Me.RagioneSocialeDestinazione.Location = New System.Drawing.Point(59, 28)
        Me.RagioneSocialeDestinazione.MaxLength = 255
        Me.RagioneSocialeDestinazione.Name = "RagioneSocialeDestinazione"
        Me.RagioneSocialeDestinazione.Size = New System.Drawing.Size(272, 23)
        Me.RagioneSocialeDestinazione.TabIndex = 23
        '
        'ResetCampiDestinazione
        '
        Me.ResetCampiDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiDestinazione.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiDestinazione.Image = CType(resources.GetObject("ResetCampiDestinazione.Image"), System.Drawing.Image)
        Me.ResetCampiDestinazione.Location = New System.Drawing.Point(355, 27)
        Me.ResetCampiDestinazione.Name = "ResetCampiDestinazione"
        Me.ResetCampiDestinazione.Size = New System.Drawing.Size(25, 25)
        Me.ResetCampiDestinazione.TabIndex = 181
        Me.ResetCampiDestinazione.TabStop = False
        Me.ResetCampiDestinazione.UseVisualStyleBackColor = True
        '
        'StampaFoglioAdesivoPerPacchi
        '
        Me.StampaFoglioAdesivoPerPacchi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaFoglioAdesivoPerPacchi.Image = CType(resources.GetObject("StampaFoglioAdesivoPerPacchi.Image"), System.Drawing.Image)
        Me.StampaFoglioAdesivoPerPacchi.Location = New System.Drawing.Point(331, 27)
        Me.StampaFoglioAdesivoPerPacchi.Name = "StampaFoglioAdesivoPerPacchi"
        Me.StampaFoglioAdesivoPerPacchi.Size = New System.Drawing.Size(25, 25)
        Me.StampaFoglioAdesivoPerPacchi.TabIndex = 180
        Me.StampaFoglioAdesivoPerPacchi.TabStop = False
        Me.StampaFoglioAdesivoPerPacchi.UseVisualStyleBackColor = True
        '
        'ComuneTrovato2
        '
        Me.ComuneTrovato2.BackColor = System.Drawing.SystemColors.Info
        Me.ComuneTrovato2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneTrovato2.Location = New System.Drawing.Point(59, 54)
        Me.ComuneTrovato2.Name = "ComuneTrovato2"
        Me.ComuneTrovato2.Size = New System.Drawing.Size(278, 21)
        Me.ComuneTrovato2.TabIndex = 176
        Me.ComuneTrovato2.Visible = False
        '
        'CapTrovato2
        '
        Me.CapTrovato2.BackColor = System.Drawing.SystemColors.Info
        Me.CapTrovato2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapTrovato2.Location = New System.Drawing.Point(2, 54)
        Me.CapTrovato2.Name = "CapTrovato2"
        Me.CapTrovato2.Size = New System.Drawing.Size(56, 21)
        Me.CapTrovato2.TabIndex = 173
        Me.CapTrovato2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CapTrovato2.Visible = False
        '
        'ProvinciaTrovata2
        '
        Me.ProvinciaTrovata2.BackColor = System.Drawing.SystemColors.Info
        Me.ProvinciaTrovata2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaTrovata2.Location = New System.Drawing.Point(338, 54)
        Me.ProvinciaTrovata2.Name = "ProvinciaTrovata2"
        Me.ProvinciaTrovata2.Size = New System.Drawing.Size(41, 21)
        Me.ProvinciaTrovata2.TabIndex = 174
        Me.ProvinciaTrovata2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ProvinciaTrovata2.Visible = False
        '
        'NoteDestinazione
        '
        Me.NoteDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteDestinazione.BackColor = System.Drawing.Color.White
        Me.NoteDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteDestinazione.Location = New System.Drawing.Point(2, 140)
        Me.NoteDestinazione.MaxLength = 255
        Me.NoteDestinazione.Multiline = True
        Me.NoteDestinazione.Name = "NoteDestinazione"
        Me.NoteDestinazione.Size = New System.Drawing.Size(377, 71)
        Me.NoteDestinazione.TabIndex = 32
        '
        'ProvinciaDestinazione
        '
        Me.ProvinciaDestinazione.BackColor = System.Drawing.Color.White
        Me.ProvinciaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaDestinazione.Location = New System.Drawing.Point(338, 74)
        Me.ProvinciaDestinazione.MaxLength = 255
        Me.ProvinciaDestinazione.Name = "ProvinciaDestinazione"
        Me.ProvinciaDestinazione.Size = New System.Drawing.Size(41, 21)
        Me.ProvinciaDestinazione.TabIndex = 28
        Me.ProvinciaDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComuneDestinazione
        '
        Me.ComuneDestinazione.BackColor = System.Drawing.Color.White
        Me.ComuneDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneDestinazione.Location = New System.Drawing.Point(59, 74)
        Me.ComuneDestinazione.MaxLength = 60
        Me.ComuneDestinazione.Name = "ComuneDestinazione"
        Me.ComuneDestinazione.Size = New System.Drawing.Size(278, 21)
        Me.ComuneDestinazione.TabIndex = 27
        '
        'TelefonoDestinazione
        '
        Me.TelefonoDestinazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.TelefonoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelefonoDestinazione.Location = New System.Drawing.Point(196, 96)
        Me.TelefonoDestinazione.MaxLength = 255
        Me.TelefonoDestinazione.Name = "TelefonoDestinazione"
        Me.TelefonoDestinazione.Size = New System.Drawing.Size(183, 21)
        Me.TelefonoDestinazione.TabIndex = 30
        '
        'StatoDestinazione
        '
        Me.StatoDestinazione.BackColor = System.Drawing.Color.White
        Me.StatoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatoDestinazione.Location = New System.Drawing.Point(2, 96)
        Me.StatoDestinazione.MaxLength = 255
        Me.StatoDestinazione.Name = "StatoDestinazione"
        Me.StatoDestinazione.Size = New System.Drawing.Size(193, 21)
        Me.StatoDestinazione.TabIndex = 29
        '
        'CapDestinazione
        '
        Me.CapDestinazione.BackColor = System.Drawing.Color.White
        Me.CapDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapDestinazione.Location = New System.Drawing.Point(2, 74)
        Me.CapDestinazione.MaxLength = 255
        Me.CapDestinazione.Name = "CapDestinazione"
        Me.CapDestinazione.Size = New System.Drawing.Size(56, 21)
        Me.CapDestinazione.TabIndex = 26
        Me.CapDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelIndirizzoDestinazione
        '
        Me.LabelIndirizzoDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIndirizzoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelIndirizzoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIndirizzoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndirizzoDestinazione.ForeColor = System.Drawing.Color.LightGray
    End Sub

End Class
