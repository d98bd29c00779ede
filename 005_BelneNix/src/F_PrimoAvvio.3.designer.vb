Partial Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_PrimoAvvio))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator1, Me.tbrLeft, Me.tbrCenter, Me.tbrRight, Me.ToolStripSeparator2, Me.tbrElenchiPuntati, Me.ToolStripSeparator4, Me.tbrColore, Me.ToolStripButton2, Me.tbrBold, Me.tbrItalic, Me.tbrUnderline, Me.tbrOpzioniSelezionate, Me.ToolStripSeparator6, Me.ToolStripLabel1, Me.tbrFont, Me.ToolStripSeparator5})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1086, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Gray
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripLabel2.Text = "Lavagna degli appunti ..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tbrLeft
        '
        Me.tbrLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrLeft.Image = CType(resources.GetObject("tbrLeft.Image"), System.Drawing.Image)
        Me.tbrLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrLeft.Name = "tbrLeft"
        Me.tbrLeft.Size = New System.Drawing.Size(23, 22)
        Me.tbrLeft.Text = "Sinistra"
        '
        'tbrCenter
        '
        Me.tbrCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrCenter.Image = CType(resources.GetObject("tbrCenter.Image"), System.Drawing.Image)
        Me.tbrCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrCenter.Name = "tbrCenter"
        Me.tbrCenter.Size = New System.Drawing.Size(23, 22)
        Me.tbrCenter.Text = "Centro"
        '
        'tbrRight
        '
        Me.tbrRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrRight.Image = CType(resources.GetObject("tbrRight.Image"), System.Drawing.Image)
        Me.tbrRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrRight.Name = "tbrRight"
        Me.tbrRight.Size = New System.Drawing.Size(23, 22)
        Me.tbrRight.Text = "Destra"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tbrElenchiPuntati
        '
        Me.tbrElenchiPuntati.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrElenchiPuntati.Image = CType(resources.GetObject("tbrElenchiPuntati.Image"), System.Drawing.Image)
        Me.tbrElenchiPuntati.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrElenchiPuntati.Name = "tbrElenchiPuntati"
        Me.tbrElenchiPuntati.Size = New System.Drawing.Size(23, 22)
        Me.tbrElenchiPuntati.Text = "Elenchi Puntati"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tbrColore
        '
        Me.tbrColore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrColore.Image = CType(resources.GetObject("tbrColore.Image"), System.Drawing.Image)
        Me.tbrColore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrColore.Name = "tbrColore"
        Me.tbrColore.Size = New System.Drawing.Size(23, 22)
        Me.tbrColore.Text = "Colore"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(6, 25)
        '
        'tbrBold
        '
        Me.tbrBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrBold.Image = CType(resources.GetObject("tbrBold.Image"), System.Drawing.Image)
        Me.tbrBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrBold.Name = "tbrBold"
        Me.tbrBold.Size = New System.Drawing.Size(23, 22)
        Me.tbrBold.Text = "Grassetto"
        '
        'tbrItalic
        '
        Me.tbrItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrItalic.Image = CType(resources.GetObject("tbrItalic.Image"), System.Drawing.Image)
        Me.tbrItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrItalic.Name = "tbrItalic"
        Me.tbrItalic.Size = New System.Drawing.Size(23, 22)
        Me.tbrItalic.Text = "Corsivo"
        '
        'tbrUnderline
        '
        Me.tbrUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrUnderline.Image = CType(resources.GetObject("tbrUnderline.Image"), System.Drawing.Image)
        Me.tbrUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrUnderline.Name = "tbrUnderline"
        Me.tbrUnderline.Size = New System.Drawing.Size(23, 22)
        Me.tbrUnderline.Text = "Sottolineato"
        '
        'tbrOpzioniSelezionate
        '
        Me.tbrOpzioniSelezionate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrOpzioniSelezionate.Name = "tbrOpzioniSelezionate"
        Me.tbrOpzioniSelezionate.Size = New System.Drawing.Size(122, 22)
        Me.tbrOpzioniSelezionate.Text = "tbrOpzioniSelezionate"
        Me.tbrOpzioniSelezionate.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(34, 22)
        Me.ToolStripLabel1.Text = "Font:"
        '
        'tbrFont
        '
        Me.tbrFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrFont.Image = CType(resources.GetObject("tbrFont.Image"), System.Drawing.Image)
        Me.tbrFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrFont.Name = "tbrFont"
        Me.tbrFont.Size = New System.Drawing.Size(35, 22)
        Me.tbrFont.Text = "Font"
        Me.tbrFont.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ApriNuovoDocumentoIngressoSelezionato
        '
        Me.ApriNuovoDocumentoIngressoSelezionato.Location = New System.Drawing.Point(403, 62)
        Me.ApriNuovoDocumentoIngressoSelezionato.Name = "ApriNuovoDocumentoIngressoSelezionato"
        Me.ApriNuovoDocumentoIngressoSelezionato.Size = New System.Drawing.Size(214, 23)
        Me.ApriNuovoDocumentoIngressoSelezionato.TabIndex = 276
        Me.ApriNuovoDocumentoIngressoSelezionato.Text = "Apri Nuovo Documento Ingresso Selezionato"
        Me.ApriNuovoDocumentoIngressoSelezionato.UseVisualStyleBackColor = True
        Me.ApriNuovoDocumentoIngressoSelezionato.Visible = False
        '
        'ApriNuovoDocumentoSelezionato
        '
        Me.ApriNuovoDocumentoSelezionato.Location = New System.Drawing.Point(403, 85)
        Me.ApriNuovoDocumentoSelezionato.Name = "ApriNuovoDocumentoSelezionato"
        Me.ApriNuovoDocumentoSelezionato.Size = New System.Drawing.Size(214, 23)
        Me.ApriNuovoDocumentoSelezionato.TabIndex = 271
        Me.ApriNuovoDocumentoSelezionato.Text = "Apri Nuovo Documento Selezionato"
        Me.ApriNuovoDocumentoSelezionato.UseVisualStyleBackColor = True
        Me.ApriNuovoDocumentoSelezionato.Visible = False
        '
        'Lavagna
        '
        Me.Lavagna.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lavagna.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lavagna.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lavagna.Location = New System.Drawing.Point(3, 27)
        Me.Lavagna.Name = "Lavagna"
        Me.Lavagna.Size = New System.Drawing.Size(1079, 515)
        Me.Lavagna.TabIndex = 0
        Me.Lavagna.Text = ""
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'NotificheNSO
        '
        Me.NotificheNSO.FormattingEnabled = True
        Me.NotificheNSO.ItemHeight = 15
        Me.NotificheNSO.Location = New System.Drawing.Point(140, 15)
        Me.NotificheNSO.Name = "NotificheNSO"
        Me.NotificheNSO.Size = New System.Drawing.Size(118, 109)
        Me.NotificheNSO.TabIndex = 301
        Me.NotificheNSO.Visible = False
        '
        'GrigliaOrdiniNSOTemp
        '
        Me.GrigliaOrdiniNSOTemp.AllowUserToAddRows = False
        Me.GrigliaOrdiniNSOTemp.AllowUserToDeleteRows = False
        Me.GrigliaOrdiniNSOTemp.AllowUserToResizeRows = False
        Me.GrigliaOrdiniNSOTemp.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaOrdiniNSOTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaOrdiniNSOTemp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaOrdiniNSOTemp.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaOrdiniNSOTemp.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaOrdiniNSOTemp.Location = New System.Drawing.Point(140, 130)
        Me.GrigliaOrdiniNSOTemp.MultiSelect = False
        Me.GrigliaOrdiniNSOTemp.Name = "GrigliaOrdiniNSOTemp"
        Me.GrigliaOrdiniNSOTemp.RowHeadersVisible = False
        Me.GrigliaOrdiniNSOTemp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrigliaOrdiniNSOTemp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaOrdiniNSOTemp.Size = New System.Drawing.Size(118, 103)
        Me.GrigliaOrdiniNSOTemp.TabIndex = 300
        Me.GrigliaOrdiniNSOTemp.TabStop = False
        Me.GrigliaOrdiniNSOTemp.Visible = False
        '
        'ImmagineCalendarioSenzaInterventi
        '
        Me.ImmagineCalendarioSenzaInterventi.Image = CType(resources.GetObject("ImmagineCalendarioSenzaInterventi.Image"), System.Drawing.Image)
        Me.ImmagineCalendarioSenzaInterventi.Location = New System.Drawing.Point(82, 15)
        Me.ImmagineCalendarioSenzaInterventi.Name = "ImmagineCalendarioSenzaInterventi"
        Me.ImmagineCalendarioSenzaInterventi.Size = New System.Drawing.Size(43, 43)
        Me.ImmagineCalendarioSenzaInterventi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineCalendarioSenzaInterventi.TabIndex = 298
        Me.ImmagineCalendarioSenzaInterventi.TabStop = False
        Me.ImmagineCalendarioSenzaInterventi.Visible = False
        '
        'ImmagineCalendarioConInterventi
        '
        Me.ImmagineCalendarioConInterventi.Image = CType(resources.GetObject("ImmagineCalendarioConInterventi.Image"), System.Drawing.Image)
        Me.ImmagineCalendarioConInterventi.Location = New System.Drawing.Point(16, 15)
        Me.ImmagineCalendarioConInterventi.Name = "ImmagineCalendarioConInterventi"
        Me.ImmagineCalendarioConInterventi.Size = New System.Drawing.Size(43, 43)
        Me.ImmagineCalendarioConInterventi.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineCalendarioConInterventi.TabIndex = 297
        Me.ImmagineCalendarioConInterventi.TabStop = False
        Me.ImmagineCalendarioConInterventi.Visible = False
        '
        'ImmaginePredefinito
        '
        Me.ImmaginePredefinito.Image = CType(resources.GetObject("ImmaginePredefinito.Image"), System.Drawing.Image)
        Me.ImmaginePredefinito.Location = New System.Drawing.Point(58, 61)
        Me.ImmaginePredefinito.Name = "ImmaginePredefinito"
        Me.ImmaginePredefinito.Size = New System.Drawing.Size(34, 34)
        Me.ImmaginePredefinito.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmaginePredefinito.TabIndex = 274
        Me.ImmaginePredefinito.TabStop = False
        Me.ImmaginePredefinito.Visible = False
        '
        'ImmagineOrdinamentoDocumenti
        '
        Me.ImmagineOrdinamentoDocumenti.Image = CType(resources.GetObject("ImmagineOrdinamentoDocumenti.Image"), System.Drawing.Image)
        Me.ImmagineOrdinamentoDocumenti.Location = New System.Drawing.Point(16, 99)
        Me.ImmagineOrdinamentoDocumenti.Name = "ImmagineOrdinamentoDocumenti"
        Me.ImmagineOrdinamentoDocumenti.Size = New System.Drawing.Size(20, 20)
        Me.ImmagineOrdinamentoDocumenti.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineOrdinamentoDocumenti.TabIndex = 273
        Me.ImmagineOrdinamentoDocumenti.TabStop = False
        Me.ImmagineOrdinamentoDocumenti.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Home, Me.VenditeAcquisti, Me.ClientiFornitori, Me.ToolStripMenuItem10, Me.VenditaAlBanco, Me.Opzioni, Me.Aiuto, Me.Finanza, Me.CalendarioAppuntamenti, Me.DiarioPresenze, Me.GestioneAutomezziAziendali, Me.GestioneInterventi, Me.Strumenti, Me.AcquistaLicenza})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1387, 66)
        Me.MenuStrip1.TabIndex = 269
        Me.MenuStrip1.Text = "Menu"
        '
        'Home
        '
        Me.Home.AutoSize = False
        Me.Home.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LogOperazioni, Me.ToolStripMenuItem3, Me.Disconnetti, Me.TerminaSessioneToolStripMenuItem})
        Me.Home.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Home.ForeColor = System.Drawing.Color.Black
        Me.Home.Image = CType(resources.GetObject("Home.Image"), System.Drawing.Image)
        Me.Home.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Home.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Home.Name = "Home"
        Me.Home.Size = New System.Drawing.Size(75, 62)
        Me.Home.Text = "Home"
        Me.Home.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Home.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LogOperazioni
        '
        Me.LogOperazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogOperazioni.Name = "LogOperazioni"
        Me.LogOperazioni.Size = New System.Drawing.Size(216, 22)
        Me.LogOperazioni.Text = "Log operazioni"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(213, 6)
        '
        'Disconnetti
        '
        Me.Disconnetti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Disconnetti.Name = "Disconnetti"
        Me.Disconnetti.Size = New System.Drawing.Size(216, 22)
        Me.Disconnetti.Text = "Cambia database / utente"
        '
        'TerminaSessioneToolStripMenuItem
        '
        Me.TerminaSessioneToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TerminaSessioneToolStripMenuItem.Name = "TerminaSessioneToolStripMenuItem"
        Me.TerminaSessioneToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.TerminaSessioneToolStripMenuItem.Text = "Termina sessione"
        '
        'VenditeAcquisti
        '
        Me.VenditeAcquisti.AutoSize = False
        Me.VenditeAcquisti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoDocumento, Me.NuovoDocumentoFornitore, Me.StoricoDocumenti, Me.CreazioneMultiplaDocumenti, Me.ToolStripMenuItem5, Me.FattureElettroniche, Me.OrdiniNSOToolStripMenuItem, Me.NotificheFEAutomatiche, Me.ToolStripMenuItem16, Me.CondizioniAllegate})
        Me.VenditeAcquisti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VenditeAcquisti.ForeColor = System.Drawing.Color.Black
        Me.VenditeAcquisti.Image = CType(resources.GetObject("VenditeAcquisti.Image"), System.Drawing.Image)
        Me.VenditeAcquisti.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VenditeAcquisti.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VenditeAcquisti.Name = "VenditeAcquisti"
        Me.VenditeAcquisti.Size = New System.Drawing.Size(75, 62)
        Me.VenditeAcquisti.Text = "Documenti"
        Me.VenditeAcquisti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.VenditeAcquisti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'NuovoDocumento
        '
        Me.NuovoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NuovoDocumento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NuovoDocumento.Name = "NuovoDocumento"
        Me.NuovoDocumento.Size = New System.Drawing.Size(251, 22)
        Me.NuovoDocumento.Text = "Crea nuovo documento"
        '
        'NuovoDocumentoFornitore
        '
        Me.NuovoDocumentoFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NuovoDocumentoFornitore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NuovoDocumentoFornitore.Name = "NuovoDocumentoFornitore"
        Me.NuovoDocumentoFornitore.Size = New System.Drawing.Size(251, 22)
        Me.NuovoDocumentoFornitore.Text = "Registra documento in ingresso"
        '
        'StoricoDocumenti
        '
        Me.StoricoDocumenti.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.StoricoDocumenti.Name = "StoricoDocumenti"
        Me.StoricoDocumenti.Size = New System.Drawing.Size(251, 22)
        Me.StoricoDocumenti.Text = "Storico documenti"
        '
        'CreazioneMultiplaDocumenti
        '
        Me.CreazioneMultiplaDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreazioneMultiplaDocumenti.Name = "CreazioneMultiplaDocumenti"
        Me.CreazioneMultiplaDocumenti.Size = New System.Drawing.Size(251, 22)
        Me.CreazioneMultiplaDocumenti.Text = "Creazione multipla documenti"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(248, 6)
        '
        'FattureElettroniche
        '
        Me.FattureElettroniche.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AttivazioneServizioFE, Me.InviateToolStripMenuItem, Me.RicevuteToolStripMenuItem, Me.ImportazioneFE, Me.ConservaDocumentiXML, Me.VisualizzaFileXMLFatturaElettronicaToolStripMenuItem, Me.InvioMultiploFattureXML, Me.ToolStripMenuItem8, Me.IlPortaleDelCommercialista})
        Me.FattureElettroniche.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FattureElettroniche.Name = "FattureElettroniche"
        Me.FattureElettroniche.Size = New System.Drawing.Size(251, 22)
        Me.FattureElettroniche.Text = "Fatture Elettroniche"
        '
        'AttivazioneServizioFE
        '
        Me.AttivazioneServizioFE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivazioneServizioFE.Name = "AttivazioneServizioFE"
        Me.AttivazioneServizioFE.Size = New System.Drawing.Size(290, 22)
        Me.AttivazioneServizioFE.Text = "Attivazione del Servizio"
        '
        'InviateToolStripMenuItem
        '
        Me.InviateToolStripMenuItem.Name = "InviateToolStripMenuItem"
        Me.InviateToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.InviateToolStripMenuItem.Text = "Inviate"
        '
        'RicevuteToolStripMenuItem
        '
        Me.RicevuteToolStripMenuItem.Name = "RicevuteToolStripMenuItem"
        Me.RicevuteToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.RicevuteToolStripMenuItem.Text = "Ricevute"
        '
        'ImportazioneFE
        '
        Me.ImportazioneFE.Name = "ImportazioneFE"
        Me.ImportazioneFE.Size = New System.Drawing.Size(290, 22)
        Me.ImportazioneFE.Text = "Importazione documento XML"
        '
        'ConservaDocumentiXML
        '
        Me.ConservaDocumentiXML.Name = "ConservaDocumentiXML"
        Me.ConservaDocumentiXML.Size = New System.Drawing.Size(290, 22)
        Me.ConservaDocumentiXML.Text = "Conserva documenti XML"
        '
        'VisualizzaFileXMLFatturaElettronicaToolStripMenuItem
        '
        Me.VisualizzaFileXMLFatturaElettronicaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OriginaleToolStripMenuItem, Me.CompattaToolStripMenuItem})
        Me.VisualizzaFileXMLFatturaElettronicaToolStripMenuItem.Name = "VisualizzaFileXMLFatturaElettronicaToolStripMenuItem"
        Me.VisualizzaFileXMLFatturaElettronicaToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.VisualizzaFileXMLFatturaElettronicaToolStripMenuItem.Text = "Visualizza file XML (Fattura elettronica)"
        '
        'OriginaleToolStripMenuItem
        '
        Me.OriginaleToolStripMenuItem.Name = "OriginaleToolStripMenuItem"
        Me.OriginaleToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.OriginaleToolStripMenuItem.Text = "Originale"
        '
        'CompattaToolStripMenuItem
        '
        Me.CompattaToolStripMenuItem.Name = "CompattaToolStripMenuItem"
        Me.CompattaToolStripMenuItem.Size = New System.Drawing.Size(128, 22)
        Me.CompattaToolStripMenuItem.Text = "Compatta"
        '
        'InvioMultiploFattureXML
        '
        Me.InvioMultiploFattureXML.Name = "InvioMultiploFattureXML"
        Me.InvioMultiploFattureXML.Size = New System.Drawing.Size(290, 22)
        Me.InvioMultiploFattureXML.Text = "Invio / Esportazione multipla fatture XML"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(287, 6)
        '
        'IlPortaleDelCommercialista
        '
        Me.IlPortaleDelCommercialista.Name = "IlPortaleDelCommercialista"
        Me.IlPortaleDelCommercialista.Size = New System.Drawing.Size(290, 22)
        Me.IlPortaleDelCommercialista.Text = "Il Portale del Commercialista"
        '
        'OrdiniNSOToolStripMenuItem
        '
        Me.OrdiniNSOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RicevutiToolStripMenuItem, Me.ToolStripMenuItem17, Me.AttivaServizioToolStripMenuItem})
        Me.OrdiniNSOToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdiniNSOToolStripMenuItem.Name = "OrdiniNSOToolStripMenuItem"
        Me.OrdiniNSOToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.OrdiniNSOToolStripMenuItem.Text = "Ordini NSO"
        '
        'RicevutiToolStripMenuItem
        '
        Me.RicevutiToolStripMenuItem.Name = "RicevutiToolStripMenuItem"
        Me.RicevutiToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.RicevutiToolStripMenuItem.Text = "Ricevuti"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(143, 6)
        '
        'AttivaServizioToolStripMenuItem
        '
        Me.AttivaServizioToolStripMenuItem.Name = "AttivaServizioToolStripMenuItem"
        Me.AttivaServizioToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.AttivaServizioToolStripMenuItem.Text = "Attiva servizio"
        '
        'NotificheFEAutomatiche
        '
        Me.NotificheFEAutomatiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotificheFEAutomatiche.Name = "NotificheFEAutomatiche"
        Me.NotificheFEAutomatiche.Size = New System.Drawing.Size(251, 22)
        Me.NotificheFEAutomatiche.Text = "Abilita Notifiche automatiche"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(248, 6)
        '
        'CondizioniAllegate
        '
        Me.CondizioniAllegate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CondizioniAllegate.Image = CType(resources.GetObject("CondizioniAllegate.Image"), System.Drawing.Image)
        Me.CondizioniAllegate.Name = "CondizioniAllegate"
        Me.CondizioniAllegate.Size = New System.Drawing.Size(251, 22)
        Me.CondizioniAllegate.Text = "Condizioni allegate ..."
        '
        'ClientiFornitori
        '
        Me.ClientiFornitori.AutoSize = False
        Me.ClientiFornitori.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovaAnagrafica, Me.ElencoAnagrafiche})
        Me.ClientiFornitori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientiFornitori.ForeColor = System.Drawing.Color.Black
        Me.ClientiFornitori.Image = CType(resources.GetObject("ClientiFornitori.Image"), System.Drawing.Image)
        Me.ClientiFornitori.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ClientiFornitori.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ClientiFornitori.Name = "ClientiFornitori"
        Me.ClientiFornitori.Size = New System.Drawing.Size(75, 62)
        Me.ClientiFornitori.Text = "Contatti"
        Me.ClientiFornitori.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ClientiFornitori.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'NuovaAnagrafica
        '
        Me.NuovaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.NuovaAnagrafica.Name = "NuovaAnagrafica"
        Me.NuovaAnagrafica.Size = New System.Drawing.Size(180, 22)
        Me.NuovaAnagrafica.Text = "Nuova anagrafica"
        '
        'ElencoAnagrafiche
        '
        Me.ElencoAnagrafiche.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ElencoAnagrafiche.Name = "ElencoAnagrafiche"
        Me.ElencoAnagrafiche.Size = New System.Drawing.Size(180, 22)
        Me.ElencoAnagrafiche.Text = "Elenco anagrafiche"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.AutoSize = False
        Me.ToolStripMenuItem10.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoArticolo, Me.Magazzin, Me.Produzione, Me.Inventario, Me.StrumentiToolStripMenuItem, Me.ToolStripMenuItem7, Me.RiallineamentoGiacenzeToolStripMenuItem})
        Me.ToolStripMenuItem10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem10.ForeColor = System.Drawing.Color.Black
        Me.ToolStripMenuItem10.Image = CType(resources.GetObject("ToolStripMenuItem10.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem10.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripMenuItem10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(75, 62)
        Me.ToolStripMenuItem10.Text = "Magazzino"
        Me.ToolStripMenuItem10.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripMenuItem10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'NuovoArticolo
        '
        Me.NuovoArticolo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.NuovoArticolo.Name = "NuovoArticolo"
        Me.NuovoArticolo.Size = New System.Drawing.Size(213, 22)
        Me.NuovoArticolo.Text = "Nuovo articolo"
        '
        'Magazzin
        '
        Me.Magazzin.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Magazzin.Name = "Magazzin"
        Me.Magazzin.Size = New System.Drawing.Size(213, 22)
        Me.Magazzin.Text = "Elenco articoli"
        '
        'Produzione
        '
        Me.Produzione.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovaSchedaProduzione, Me.ElencoSchedeProduzione, Me.DettaglioDistinta})
        Me.Produzione.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Produzione.Name = "Produzione"
        Me.Produzione.Size = New System.Drawing.Size(213, 22)
        Me.Produzione.Text = "Produzione"
        '
        'NuovaSchedaProduzione
        '
        Me.NuovaSchedaProduzione.Name = "NuovaSchedaProduzione"
        Me.NuovaSchedaProduzione.Size = New System.Drawing.Size(174, 22)
        Me.NuovaSchedaProduzione.Text = "Nuova Produzione"
        '
        'ElencoSchedeProduzione
        '
        Me.ElencoSchedeProduzione.Name = "ElencoSchedeProduzione"
        Me.ElencoSchedeProduzione.Size = New System.Drawing.Size(174, 22)
        Me.ElencoSchedeProduzione.Text = "Elenco"
        '
        'DettaglioDistinta
        '
        Me.DettaglioDistinta.Name = "DettaglioDistinta"
        Me.DettaglioDistinta.Size = New System.Drawing.Size(174, 22)
        Me.DettaglioDistinta.Text = "Dettaglio Distinta"
        '
        'Inventario
        '
        Me.Inventario.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoInventario, Me.ElencoInventari})
        Me.Inventario.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Inventario.Name = "Inventario"
        Me.Inventario.Size = New System.Drawing.Size(213, 22)
        Me.Inventario.Text = "Inventario"
        '
        'NuovoInventario
        '
        Me.NuovoInventario.Name = "NuovoInventario"
        Me.NuovoInventario.Size = New System.Drawing.Size(165, 22)
        Me.NuovoInventario.Text = "Nuovo Inventario"
        '
        'ElencoInventari
        '
        Me.ElencoInventari.Name = "ElencoInventari"
        Me.ElencoInventari.Size = New System.Drawing.Size(165, 22)
        Me.ElencoInventari.Text = "Elenco"
        '
        'StrumentiToolStripMenuItem
        '
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MovimentiMagazzino, Me.SpostamentoArticoli, Me.RicercaLotti, Me.EvasioneArticoli, Me.ToolStripMenuItem9, Me.MovimentiSeriale})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        Me.StrumentiToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.StrumentiToolStripMenuItem.Text = "Strumenti"
        '
        'MovimentiMagazzino
        '
        Me.MovimentiMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MovimentiMagazzino.Name = "MovimentiMagazzino"
        Me.MovimentiMagazzino.Size = New System.Drawing.Size(189, 22)
        Me.MovimentiMagazzino.Text = "Movimenti Magazzino"
        '
        'SpostamentoArticoli
        '
        Me.SpostamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SpostamentoArticoli.Name = "SpostamentoArticoli"
        Me.SpostamentoArticoli.Size = New System.Drawing.Size(189, 22)
        Me.SpostamentoArticoli.Text = "Spostamento Articoli"
        '
        'RicercaLotti
        '
        Me.RicercaLotti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RicercaLotti.Name = "RicercaLotti"
        Me.RicercaLotti.Size = New System.Drawing.Size(189, 22)
        Me.RicercaLotti.Text = "Ricerca Lotti"
        '
        'EvasioneArticoli
        '
        Me.EvasioneArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvasioneArticoli.Name = "EvasioneArticoli"
        Me.EvasioneArticoli.Size = New System.Drawing.Size(189, 22)
        Me.EvasioneArticoli.Text = "Evasione Articoli"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(186, 6)
        '
        'MovimentiSeriale
        '
        Me.MovimentiSeriale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MovimentiSeriale.Name = "MovimentiSeriale"
        Me.MovimentiSeriale.Size = New System.Drawing.Size(189, 22)
        Me.MovimentiSeriale.Text = "Movimenti Seriale"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(210, 6)
        '
        'RiallineamentoGiacenzeToolStripMenuItem
        '
        Me.RiallineamentoGiacenzeToolStripMenuItem.Name = "RiallineamentoGiacenzeToolStripMenuItem"
        Me.RiallineamentoGiacenzeToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.RiallineamentoGiacenzeToolStripMenuItem.Text = "Riallineamento Giacenze"
        '
        'VenditaAlBanco
        '
        Me.VenditaAlBanco.AutoSize = False
        Me.VenditaAlBanco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VenditaAlBanco.ForeColor = System.Drawing.Color.Black
        Me.VenditaAlBanco.Image = CType(resources.GetObject("VenditaAlBanco.Image"), System.Drawing.Image)
        Me.VenditaAlBanco.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.VenditaAlBanco.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VenditaAlBanco.Name = "VenditaAlBanco"
        Me.VenditaAlBanco.Size = New System.Drawing.Size(75, 62)
        Me.VenditaAlBanco.Text = "Banco"
        Me.VenditaAlBanco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.VenditaAlBanco.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Opzioni
        '
        Me.Opzioni.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Opzioni.AutoSize = False
        Me.Opzioni.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Configurazioni, Me.Tabelle, Me.Utility, Me.PersonalizzaSezioni})
        Me.Opzioni.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Opzioni.ForeColor = System.Drawing.Color.Black
        Me.Opzioni.Image = CType(resources.GetObject("Opzioni.Image"), System.Drawing.Image)
        Me.Opzioni.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Opzioni.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Opzioni.Name = "Opzioni"
        Me.Opzioni.Size = New System.Drawing.Size(75, 62)
        Me.Opzioni.Text = "Opzioni"
        Me.Opzioni.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Opzioni.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Configurazioni
        '
        Me.Configurazioni.Name = "Configurazioni"
        Me.Configurazioni.Size = New System.Drawing.Size(187, 22)
        Me.Configurazioni.Text = "Configurazioni"
        '
        'Tabelle
        '
        Me.Tabelle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DocumentiToolStripMenuItem, Me.DicitureDocumentiToolStripMenuItem, Me.CodiciIvaToolStripMenuItem, Me.PagamentiToolStripMenuItem, Me.MagazziniToolStripMenuItem, Me.UnitàDiMisuraToolStripMenuItem, Me.BancheToolStripMenuItem, Me.AutomezziToolStripMenuItem, Me.AgentiToolStripMenuItem, Me.CommesseToolStripMenuItem})
        Me.Tabelle.Name = "Tabelle"
        Me.Tabelle.Size = New System.Drawing.Size(187, 22)
        Me.Tabelle.Text = "Tabelle"
        '
        'DocumentiToolStripMenuItem
        '
        Me.DocumentiToolStripMenuItem.Name = "DocumentiToolStripMenuItem"
        Me.DocumentiToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.DocumentiToolStripMenuItem.Text = "Documenti"
        '
        'DicitureDocumentiToolStripMenuItem
        '
        Me.DicitureDocumentiToolStripMenuItem.Name = "DicitureDocumentiToolStripMenuItem"
        Me.DicitureDocumentiToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.DicitureDocumentiToolStripMenuItem.Text = "Diciture"
        '
        'CodiciIvaToolStripMenuItem
        '
        Me.CodiciIvaToolStripMenuItem.Name = "CodiciIvaToolStripMenuItem"
        Me.CodiciIvaToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.CodiciIvaToolStripMenuItem.Text = "Aliquote Iva"
        '
        'PagamentiToolStripMenuItem
        '
        Me.PagamentiToolStripMenuItem.Name = "PagamentiToolStripMenuItem"
        Me.PagamentiToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.PagamentiToolStripMenuItem.Text = "Pagamenti"
        '
        'MagazziniToolStripMenuItem
        '
        Me.MagazziniToolStripMenuItem.Name = "MagazziniToolStripMenuItem"
        Me.MagazziniToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.MagazziniToolStripMenuItem.Text = "Magazzini"
        '
        'UnitàDiMisuraToolStripMenuItem
        '
        Me.UnitàDiMisuraToolStripMenuItem.Name = "UnitàDiMisuraToolStripMenuItem"
        Me.UnitàDiMisuraToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.UnitàDiMisuraToolStripMenuItem.Text = "Unità di Misura"
        '
        'BancheToolStripMenuItem
        '
        Me.BancheToolStripMenuItem.Name = "BancheToolStripMenuItem"
        Me.BancheToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.BancheToolStripMenuItem.Text = "Banche"
        '
        'AutomezziToolStripMenuItem
        '
        Me.AutomezziToolStripMenuItem.Name = "AutomezziToolStripMenuItem"
        Me.AutomezziToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.AutomezziToolStripMenuItem.Text = "Automezzi (dati accompagnatori)"
        '
        'AgentiToolStripMenuItem
        '
        Me.AgentiToolStripMenuItem.Name = "AgentiToolStripMenuItem"
        Me.AgentiToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.AgentiToolStripMenuItem.Text = "Agenti"
        '
        'CommesseToolStripMenuItem
        '
        Me.CommesseToolStripMenuItem.Name = "CommesseToolStripMenuItem"
        Me.CommesseToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.CommesseToolStripMenuItem.Text = "Commesse"
        '
        'Utility
        '
        Me.Utility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RiallineamentoPrezziMagazzino, Me.Importazione, Me.ToolStripMenuItem1, Me.CompattazioneDatabase, Me.BackupDatabaseToolStripMenuItem})
        Me.Utility.Name = "Utility"
        Me.Utility.Size = New System.Drawing.Size(187, 22)
        Me.Utility.Text = "Utility"
        '
        'RiallineamentoPrezziMagazzino
        '
        Me.RiallineamentoPrezziMagazzino.Name = "RiallineamentoPrezziMagazzino"
        Me.RiallineamentoPrezziMagazzino.Size = New System.Drawing.Size(281, 22)
        Me.RiallineamentoPrezziMagazzino.Text = "Riallineamento Prezzi Articoli"
        '
        'Importazione
        '
        Me.Importazione.Name = "Importazione"
        Me.Importazione.Size = New System.Drawing.Size(281, 22)
        Me.Importazione.Text = "Importazione Clienti / Fornitori / Articoli"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(278, 6)
        '
        'CompattazioneDatabase
        '
        Me.CompattazioneDatabase.Name = "CompattazioneDatabase"
        Me.CompattazioneDatabase.Size = New System.Drawing.Size(281, 22)
        Me.CompattazioneDatabase.Text = "Compattazione Database"
        '
        'BackupDatabaseToolStripMenuItem
        '
        Me.BackupDatabaseToolStripMenuItem.Name = "BackupDatabaseToolStripMenuItem"
        Me.BackupDatabaseToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.BackupDatabaseToolStripMenuItem.Text = "Backup Database"
        '
        'PersonalizzaSezioni
        '
        Me.PersonalizzaSezioni.Name = "PersonalizzaSezioni"
        Me.PersonalizzaSezioni.Size = New System.Drawing.Size(187, 22)
        Me.PersonalizzaSezioni.Text = "Personalizza Sezioni"
        '
        'Aiuto
        '
        Me.Aiuto.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Aiuto.AutoSize = False
        Me.Aiuto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Manuale, Me.ManualeFatturazioneElettronicaToolStripMenuItem, Me.Assistenza, Me.VisitaIlSitoWeb, Me.Licenza, Me.ToolStripMenuItem6, Me.CronologiaAggiornamenti})
        Me.Aiuto.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Aiuto.ForeColor = System.Drawing.Color.Black
        Me.Aiuto.Image = CType(resources.GetObject("Aiuto.Image"), System.Drawing.Image)
        Me.Aiuto.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Aiuto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Aiuto.Name = "Aiuto"
        Me.Aiuto.Size = New System.Drawing.Size(75, 62)
        Me.Aiuto.Text = "Aiuto"
        Me.Aiuto.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Aiuto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Manuale
        '
        Me.Manuale.Name = "Manuale"
        Me.Manuale.Size = New System.Drawing.Size(252, 22)
        Me.Manuale.Text = "Manuale"
        '
        'ManualeFatturazioneElettronicaToolStripMenuItem
        '
        Me.ManualeFatturazioneElettronicaToolStripMenuItem.Name = "ManualeFatturazioneElettronicaToolStripMenuItem"
        Me.ManualeFatturazioneElettronicaToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ManualeFatturazioneElettronicaToolStripMenuItem.Text = "Manuale Fatturazione Elettronica"
        '
        'Assistenza
        '
        Me.Assistenza.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Forum, Me.InformazioniAssistenza})
        Me.Assistenza.Name = "Assistenza"
        Me.Assistenza.Size = New System.Drawing.Size(252, 22)
        Me.Assistenza.Text = "Assistenza"
        '
        'Forum
        '
        Me.Forum.Name = "Forum"
        Me.Forum.Size = New System.Drawing.Size(233, 22)
        Me.Forum.Text = "Accedi al Forum"
        '
        'InformazioniAssistenza
        '
        Me.InformazioniAssistenza.Name = "InformazioniAssistenza"
        Me.InformazioniAssistenza.Size = New System.Drawing.Size(233, 22)
        Me.InformazioniAssistenza.Text = "Informazioni / Teleassistenza"
        '
        'VisitaIlSitoWeb
        '
        Me.VisitaIlSitoWeb.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.VisitaIlSitoWeb.Name = "VisitaIlSitoWeb"
        Me.VisitaIlSitoWeb.Size = New System.Drawing.Size(252, 22)
        Me.VisitaIlSitoWeb.Text = "Visita il sito web"
        '
        'Licenza
        '
        Me.Licenza.Image = CType(resources.GetObject("Licenza.Image"), System.Drawing.Image)
        Me.Licenza.Name = "Licenza"
        Me.Licenza.Size = New System.Drawing.Size(252, 22)
        Me.Licenza.Text = "Termini e Condizioni"
        Me.Licenza.Visible = False
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(249, 6)
        '
        'CronologiaAggiornamenti
        '
        Me.CronologiaAggiornamenti.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CronologiaAggiornamenti.Name = "CronologiaAggiornamenti"
        Me.CronologiaAggiornamenti.Size = New System.Drawing.Size(252, 22)
        Me.CronologiaAggiornamenti.Text = "Cronologia aggiornamenti ..."
        '
        'Finanza
        '
        Me.Finanza.AutoSize = False
        Me.Finanza.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Statistiche, Me.PrimaNota, Me.Scadenzario, Me.Analisi, Me.ToolStripMenuItem12, Me.StatisticheTelririoToolStripMenuItem})
        Me.Finanza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Finanza.ForeColor = System.Drawing.Color.Black
        Me.Finanza.Image = CType(resources.GetObject("Finanza.Image"), System.Drawing.Image)
        Me.Finanza.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Finanza.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Finanza.Name = "Finanza"
        Me.Finanza.Size = New System.Drawing.Size(75, 62)
        Me.Finanza.Text = "Finanza"
        Me.Finanza.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Finanza.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Statistiche
        '
        Me.Statistiche.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Statistiche.Name = "Statistiche"
        Me.Statistiche.Size = New System.Drawing.Size(174, 22)
        Me.Statistiche.Text = "Statistiche"
        '
        'PrimaNota
        '
        Me.PrimaNota.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.PrimaNota.Name = "PrimaNota"
        Me.PrimaNota.Size = New System.Drawing.Size(174, 22)
        Me.PrimaNota.Text = "Prima Nota"
        '
        'Scadenzario
        '
        Me.Scadenzario.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Scadenzario.Name = "Scadenzario"
        Me.Scadenzario.Size = New System.Drawing.Size(174, 22)
        Me.Scadenzario.Text = "Scadenzario"
        '
        'Analisi
        '
        Me.Analisi.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Analisi.Name = "Analisi"
        Me.Analisi.Size = New System.Drawing.Size(174, 22)
        Me.Analisi.Text = "Analisi"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(171, 6)
        '
        'StatisticheTelririoToolStripMenuItem
        '
        Me.StatisticheTelririoToolStripMenuItem.Name = "StatisticheTelririoToolStripMenuItem"
        Me.StatisticheTelririoToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.StatisticheTelririoToolStripMenuItem.Text = "Statistiche Telririo"
        '
        'CalendarioAppuntamenti
        '
        Me.CalendarioAppuntamenti.AutoSize = False
        Me.CalendarioAppuntamenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalendarioAppuntamenti.ForeColor = System.Drawing.Color.Black
        Me.CalendarioAppuntamenti.Image = CType(resources.GetObject("CalendarioAppuntamenti.Image"), System.Drawing.Image)
        Me.CalendarioAppuntamenti.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CalendarioAppuntamenti.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CalendarioAppuntamenti.Name = "CalendarioAppuntamenti"
        Me.CalendarioAppuntamenti.Size = New System.Drawing.Size(75, 62)
        Me.CalendarioAppuntamenti.Text = "Calendario"
        Me.CalendarioAppuntamenti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CalendarioAppuntamenti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'DiarioPresenze
        '
        Me.DiarioPresenze.AutoSize = False
        Me.DiarioPresenze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiarioPresenze.ForeColor = System.Drawing.Color.Black
        Me.DiarioPresenze.Image = CType(resources.GetObject("DiarioPresenze.Image"), System.Drawing.Image)
        Me.DiarioPresenze.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DiarioPresenze.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DiarioPresenze.Name = "DiarioPresenze"
        Me.DiarioPresenze.Size = New System.Drawing.Size(75, 62)
        Me.DiarioPresenze.Text = "Presenze"
        Me.DiarioPresenze.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DiarioPresenze.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GestioneAutomezziAziendali
        '
        Me.GestioneAutomezziAziendali.AutoSize = False
        Me.GestioneAutomezziAziendali.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SchedaAutomezzo, Me.ElencoAutomezzi})
        Me.GestioneAutomezziAziendali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GestioneAutomezziAziendali.ForeColor = System.Drawing.Color.Black
        Me.GestioneAutomezziAziendali.Image = CType(resources.GetObject("GestioneAutomezziAziendali.Image"), System.Drawing.Image)
        Me.GestioneAutomezziAziendali.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.GestioneAutomezziAziendali.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.GestioneAutomezziAziendali.Name = "GestioneAutomezziAziendali"
        Me.GestioneAutomezziAziendali.Size = New System.Drawing.Size(75, 62)
        Me.GestioneAutomezziAziendali.Text = "Automezzi"
        Me.GestioneAutomezziAziendali.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.GestioneAutomezziAziendali.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SchedaAutomezzo
        '
        Me.SchedaAutomezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchedaAutomezzo.Name = "SchedaAutomezzo"
        Me.SchedaAutomezzo.Size = New System.Drawing.Size(177, 22)
        Me.SchedaAutomezzo.Text = "Scheda Automezzo"
        '
        'ElencoAutomezzi
        '
        Me.ElencoAutomezzi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElencoAutomezzi.Name = "ElencoAutomezzi"
        Me.ElencoAutomezzi.Size = New System.Drawing.Size(177, 22)
        Me.ElencoAutomezzi.Text = "Elenco Automezzi"
        '
        'GestioneInterventi
        '
        Me.GestioneInterventi.AutoSize = False
        Me.GestioneInterventi.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SchedaInterventoToolStripMenuItem, Me.ProgrammazioneInterventiToolStripMenuItem, Me.ToolStripMenuItem15, Me.SchedaRiparazioneToolStripMenuItem, Me.ToolStripMenuItem14, Me.StoricoToolStripMenuItem})
        Me.GestioneInterventi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GestioneInterventi.ForeColor = System.Drawing.Color.Black
        Me.GestioneInterventi.Image = CType(resources.GetObject("GestioneInterventi.Image"), System.Drawing.Image)
        Me.GestioneInterventi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.GestioneInterventi.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
    End Sub

End Class
