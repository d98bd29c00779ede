Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Documenti))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CodiceCommessa.TabIndex = 117
        '
        'IndiceDestinazione
        '
        Me.IndiceDestinazione.BackColor = System.Drawing.Color.Red
        Me.IndiceDestinazione.FormattingEnabled = True
        Me.IndiceDestinazione.Location = New System.Drawing.Point(164, 103)
        Me.IndiceDestinazione.Name = "IndiceDestinazione"
        Me.IndiceDestinazione.Size = New System.Drawing.Size(48, NumColImponibile)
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
        Me.ComuniTrovati2.ItemHeight = 15
        Me.ComuniTrovati2.Location = New System.Drawing.Point(60, 10)
        Me.ComuniTrovati2.Name = "ComuniTrovati2"
        Me.ComuniTrovati2.Size = New System.Drawing.Size(278, 47)
        Me.ComuniTrovati2.TabIndex = 175
        Me.ComuniTrovati2.Visible = False
        '
        'ResetCampiDestinazione
        '
        Me.ResetCampiDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiDestinazione.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiDestinazione.Image = CType(resources.GetObject("ResetCampiDestinazione.Image"), System.Drawing.Image)
        Me.ResetCampiDestinazione.Location = New System.Drawing.Point(354, 9)
        Me.ResetCampiDestinazione.Name = "ResetCampiDestinazione"
        Me.ResetCampiDestinazione.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.ResetCampiDestinazione.TabIndex = 181
        Me.ResetCampiDestinazione.TabStop = False
        Me.ResetCampiDestinazione.UseVisualStyleBackColor = True
        '
        'StampaFoglioAdesivoPerPacchi
        '
        Me.StampaFoglioAdesivoPerPacchi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaFoglioAdesivoPerPacchi.Image = CType(resources.GetObject("StampaFoglioAdesivoPerPacchi.Image"), System.Drawing.Image)
        Me.StampaFoglioAdesivoPerPacchi.Location = New System.Drawing.Point(330, 9)
        Me.StampaFoglioAdesivoPerPacchi.Name = "StampaFoglioAdesivoPerPacchi"
        Me.StampaFoglioAdesivoPerPacchi.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.StampaFoglioAdesivoPerPacchi.TabIndex = 180
        Me.StampaFoglioAdesivoPerPacchi.TabStop = False
        Me.StampaFoglioAdesivoPerPacchi.UseVisualStyleBackColor = True
        '
        'StatoDestinazione
        '
        Me.StatoDestinazione.BackColor = System.Drawing.Color.White
        Me.StatoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatoDestinazione.Location = New System.Drawing.Point(3, 78)
        Me.StatoDestinazione.MaxLength = 255
        Me.StatoDestinazione.Name = "StatoDestinazione"
        Me.StatoDestinazione.Size = New System.Drawing.Size(193, 21)
        Me.StatoDestinazione.TabIndex = NumColAltriDati
        '
        'ComuneTrovato2
        '
        Me.ComuneTrovato2.BackColor = System.Drawing.SystemColors.Info
        Me.ComuneTrovato2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneTrovato2.Location = New System.Drawing.Point(60, 36)
        Me.ComuneTrovato2.Name = "ComuneTrovato2"
        Me.ComuneTrovato2.Size = New System.Drawing.Size(278, 21)
        Me.ComuneTrovato2.TabIndex = 176
        Me.ComuneTrovato2.Visible = False
        '
        'ProvinciaTrovata2
        '
        Me.ProvinciaTrovata2.BackColor = System.Drawing.SystemColors.Info
        Me.ProvinciaTrovata2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaTrovata2.Location = New System.Drawing.Point(339, 36)
        Me.ProvinciaTrovata2.Name = "ProvinciaTrovata2"
        Me.ProvinciaTrovata2.Size = New System.Drawing.Size(39, 21)
        Me.ProvinciaTrovata2.TabIndex = 174
        Me.ProvinciaTrovata2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ProvinciaTrovata2.Visible = False
        '
        'CapTrovato2
        '
        Me.CapTrovato2.BackColor = System.Drawing.SystemColors.Info
        Me.CapTrovato2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapTrovato2.Location = New System.Drawing.Point(3, 36)
        Me.CapTrovato2.Name = "CapTrovato2"
        Me.CapTrovato2.Size = New System.Drawing.Size(56, 21)
        Me.CapTrovato2.TabIndex = 173
        Me.CapTrovato2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CapTrovato2.Visible = False
        '
        'AnnullaIncolla
        '
        Me.AnnullaIncolla.BackColor = System.Drawing.SystemColors.Control
        Me.AnnullaIncolla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AnnullaIncolla.Image = CType(resources.GetObject("AnnullaIncolla.Image"), System.Drawing.Image)
        Me.AnnullaIncolla.Location = New System.Drawing.Point(272, 33)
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
        Me.CopiaInDestinazione.Location = New System.Drawing.Point(292, 30)
        Me.CopiaInDestinazione.Name = "CopiaInDestinazione"
        Me.CopiaInDestinazione.Size = New System.Drawing.Size(87, NumColImponibile)
        Me.CopiaInDestinazione.TabIndex = 124
        Me.CopiaInDestinazione.TabStop = False
        Me.CopiaInDestinazione.UseVisualStyleBackColor = True
        '
        'IncollaAnagrafica
        '
        Me.IncollaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IncollaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IncollaAnagrafica.Image = CType(resources.GetObject("IncollaAnagrafica.Image"), System.Drawing.Image)
        Me.IncollaAnagrafica.Location = New System.Drawing.Point(150, 30)
        Me.IncollaAnagrafica.Name = "IncollaAnagrafica"
        Me.IncollaAnagrafica.Size = New System.Drawing.Size(143, NumColImponibile)
        Me.IncollaAnagrafica.TabIndex = 125
        Me.IncollaAnagrafica.TabStop = False
        Me.IncollaAnagrafica.UseVisualStyleBackColor = True
        Me.IncollaAnagrafica.Visible = False
        '
        'Altro
        '
        Me.Altro.BackColor = System.Drawing.Color.White
        Me.Altro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altro.Location = New System.Drawing.Point(199, 143)
        Me.Altro.MaxLength = 255
        Me.Altro.Name = "Altro"
        Me.Altro.Size = New System.Drawing.Size(179, 21)
        Me.Altro.TabIndex = 12
        '
        'TimerCodiceIva
        '
        Me.TimerCodiceIva.Interval = 10
        '
        'TimerColonnaQta
        '
        Me.TimerColonnaQta.Interval = 10
        '
        'Viewer1
        '
        Me.Viewer1.BackColor = System.Drawing.SystemColors.Control
        Me.Viewer1.Document = New DataDynamics.ActiveReports.Document.Document("ARNet Document")
        Me.Viewer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Viewer1.Location = New System.Drawing.Point(851, 736)
        Me.Viewer1.Name = "Viewer1"
        Me.Viewer1.ReportViewer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Viewer1.ReportViewer.DisplayUnits = DataDynamics.ActiveReports.Viewer.DisplayUnits.Metric
        Me.Viewer1.ReportViewer.MultiplePageCols = 3
        Me.Viewer1.ReportViewer.MultiplePageRows = 2
        Me.Viewer1.ReportViewer.ViewType = DataDynamics.ActiveReports.Viewer.ViewType.Normal
        Me.Viewer1.Size = New System.Drawing.Size(222, 91)
        Me.Viewer1.TabIndex = 192
        Me.Viewer1.TableOfContents.Text = "Table Of Contents"
        Me.Viewer1.TableOfContents.Width = 200
        Me.Viewer1.TabTitleLength = 35
        Me.Viewer1.Toolbar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Viewer1.Visible = False
        '
        'TimerAvvio
        '
        Me.TimerAvvio.Interval = 1
        '
        'GroupBoxInfoAnagrafica
        '
        Me.GroupBoxInfoAnagrafica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxInfoAnagrafica.Controls.Add(Me.CaricaAnagraficaGiaPresente)
        Me.GroupBoxInfoAnagrafica.Controls.Add(Me.InfoAnagrafica)
        Me.GroupBoxInfoAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxInfoAnagrafica.Location = New System.Drawing.Point(3, 116)
        Me.GroupBoxInfoAnagrafica.Name = "GroupBoxInfoAnagrafica"
        Me.GroupBoxInfoAnagrafica.Size = New System.Drawing.Size(99, 49)
        Me.GroupBoxInfoAnagrafica.TabIndex = 202
        Me.GroupBoxInfoAnagrafica.TabStop = False
        Me.GroupBoxInfoAnagrafica.Visible = False
        '
        'CaricaAnagraficaGiaPresente
        '
        Me.CaricaAnagraficaGiaPresente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CaricaAnagraficaGiaPresente.Image = CType(resources.GetObject("CaricaAnagraficaGiaPresente.Image"), System.Drawing.Image)
        Me.CaricaAnagraficaGiaPresente.Location = New System.Drawing.Point(77, NumColNumeroLotto)
        Me.CaricaAnagraficaGiaPresente.Name = "CaricaAnagraficaGiaPresente"
        Me.CaricaAnagraficaGiaPresente.Size = New System.Drawing.Size(18, 18)
        Me.CaricaAnagraficaGiaPresente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.CaricaAnagraficaGiaPresente.TabIndex = NumColIva
        Me.CaricaAnagraficaGiaPresente.TabStop = False
        '
        'LabelCodiceIvaAssociatoAnagrafica
        '
        Me.LabelCodiceIvaAssociatoAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceIvaAssociatoAnagrafica.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelCodiceIvaAssociatoAnagrafica.Location = New System.Drawing.Point(3, 144)
        Me.LabelCodiceIvaAssociatoAnagrafica.Name = "LabelCodiceIvaAssociatoAnagrafica"
        Me.LabelCodiceIvaAssociatoAnagrafica.Size = New System.Drawing.Size(101, 20)
        Me.LabelCodiceIvaAssociatoAnagrafica.TabIndex = 203
        Me.LabelCodiceIvaAssociatoAnagrafica.Text = "Codice IVA: E33"
        Me.LabelCodiceIvaAssociatoAnagrafica.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelCodiceIvaAssociatoAnagrafica.Visible = False
        '
        'TimerTooltipNumerazione
        '
        Me.TimerTooltipNumerazione.Interval = 1000
        '
        'PanelOFT
        '
        Me.PanelOFT.Controls.Add(Me.PanelCorpo)
        Me.PanelOFT.Controls.Add(Me.GroupBoxOggettoOFT)
        Me.PanelOFT.Controls.Add(Me.GroupBox18)
        Me.PanelOFT.Controls.Add(Me.GroupBoxTotaliRiga)
        Me.PanelOFT.Controls.Add(Me.GroupBox19)
        Me.PanelOFT.Controls.Add(Me.GroupBoxAnnotazioniOFT)
        Me.PanelOFT.Location = New System.Drawing.Point(1802, 378)
        Me.PanelOFT.Name = "PanelOFT"
        Me.PanelOFT.Size = New System.Drawing.Size(1256, 412)
        Me.PanelOFT.TabIndex = 206
        Me.PanelOFT.Visible = False
        '
        'PanelCorpo
        '
        Me.PanelCorpo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCorpo.BackColor = System.Drawing.Color.White
        Me.PanelCorpo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelCorpo.Controls.Add(Me.ToolStrip1)
        Me.PanelCorpo.Controls.Add(Me.RigaOFT)
        Me.PanelCorpo.Location = New System.Drawing.Point(3, 43)
        Me.PanelCorpo.Name = "PanelCorpo"
        Me.PanelCorpo.Size = New System.Drawing.Size(1103, 318)
        Me.PanelCorpo.TabIndex = 255
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.tbrLeft, Me.tbrCenter, Me.tbrRight, Me.ToolStripSeparator2, Me.tbrElenchiPuntati, Me.ToolStripSeparator4, Me.tbrColore, Me.ToolStripButton2, Me.tbrBold, Me.tbrItalic, Me.tbrUnderline, Me.tbrOpzioniSelezionate, Me.ToolStripSeparator6, Me.tbrCopia, Me.tbrTaglia, Me.tbrIncolla, Me.ToolStripSeparator3, Me.ToolStripLabel1, Me.tbrFont, Me.ToolStripSeparator5})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1102, NumColIvato)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, NumColIvato)
        '
        'tbrLeft
        '
        Me.tbrLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrLeft.Image = CType(resources.GetObject("tbrLeft.Image"), System.Drawing.Image)
        Me.tbrLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrLeft.Name = "tbrLeft"
        Me.tbrLeft.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrLeft.Text = "Sinistra"
        '
        'tbrCenter
        '
        Me.tbrCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrCenter.Image = CType(resources.GetObject("tbrCenter.Image"), System.Drawing.Image)
        Me.tbrCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrCenter.Name = "tbrCenter"
        Me.tbrCenter.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrCenter.Text = "Centro"
        '
        'tbrRight
        '
        Me.tbrRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrRight.Image = CType(resources.GetObject("tbrRight.Image"), System.Drawing.Image)
        Me.tbrRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrRight.Name = "tbrRight"
        Me.tbrRight.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrRight.Text = "Destra"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, NumColIvato)
        '
        'tbrElenchiPuntati
        '
        Me.tbrElenchiPuntati.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrElenchiPuntati.Image = CType(resources.GetObject("tbrElenchiPuntati.Image"), System.Drawing.Image)
        Me.tbrElenchiPuntati.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrElenchiPuntati.Name = "tbrElenchiPuntati"
        Me.tbrElenchiPuntati.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrElenchiPuntati.Text = "Elenchi Puntati"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, NumColIvato)
        '
        'tbrColore
        '
        Me.tbrColore.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrColore.Image = CType(resources.GetObject("tbrColore.Image"), System.Drawing.Image)
        Me.tbrColore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrColore.Name = "tbrColore"
        Me.tbrColore.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrColore.Text = "Colore"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(6, NumColIvato)
        '
        'tbrBold
        '
        Me.tbrBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrBold.Image = CType(resources.GetObject("tbrBold.Image"), System.Drawing.Image)
        Me.tbrBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrBold.Name = "tbrBold"
        Me.tbrBold.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrBold.Text = "Grassetto"
        '
        'tbrItalic
        '
        Me.tbrItalic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrItalic.Image = CType(resources.GetObject("tbrItalic.Image"), System.Drawing.Image)
        Me.tbrItalic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrItalic.Name = "tbrItalic"
        Me.tbrItalic.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrItalic.Text = "Corsivo"
        '
        'tbrUnderline
        '
        Me.tbrUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrUnderline.Image = CType(resources.GetObject("tbrUnderline.Image"), System.Drawing.Image)
        Me.tbrUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrUnderline.Name = "tbrUnderline"
        Me.tbrUnderline.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrUnderline.Text = "Sottolineato"
        '
        'tbrOpzioniSelezionate
        '
        Me.tbrOpzioniSelezionate.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbrOpzioniSelezionate.Name = "tbrOpzioniSelezionate"
        Me.tbrOpzioniSelezionate.Size = New System.Drawing.Size(122, NumColPulsanteGiu)
        Me.tbrOpzioniSelezionate.Text = "tbrOpzioniSelezionate"
        Me.tbrOpzioniSelezionate.Visible = False
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, NumColIvato)
        '
        'tbrCopia
        '
        Me.tbrCopia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrCopia.Image = CType(resources.GetObject("tbrCopia.Image"), System.Drawing.Image)
        Me.tbrCopia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrCopia.Name = "tbrCopia"
        Me.tbrCopia.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrCopia.Text = "Copia"
        '
        'tbrTaglia
        '
        Me.tbrTaglia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrTaglia.Image = CType(resources.GetObject("tbrTaglia.Image"), System.Drawing.Image)
        Me.tbrTaglia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrTaglia.Name = "tbrTaglia"
        Me.tbrTaglia.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrTaglia.Text = "Taglia"
        '
        'tbrIncolla
        '
        Me.tbrIncolla.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tbrIncolla.Image = CType(resources.GetObject("tbrIncolla.Image"), System.Drawing.Image)
        Me.tbrIncolla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrIncolla.Name = "tbrIncolla"
        Me.tbrIncolla.Size = New System.Drawing.Size(NumColImponibile, NumColPulsanteGiu)
        Me.tbrIncolla.Text = "Incolla"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, NumColIvato)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(34, NumColPulsanteGiu)
        Me.ToolStripLabel1.Text = "Font:"
        '
        'tbrFont
        '
        Me.tbrFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tbrFont.Image = CType(resources.GetObject("tbrFont.Image"), System.Drawing.Image)
        Me.tbrFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tbrFont.Name = "tbrFont"
        Me.tbrFont.Size = New System.Drawing.Size(35, NumColPulsanteGiu)
        Me.tbrFont.Text = "Font"
        Me.tbrFont.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, NumColIvato)
        '
        'RigaOFT
        '
        Me.RigaOFT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RigaOFT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RigaOFT.ContextMenuStrip = Me.ContextMenuStrip1
        Me.RigaOFT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RigaOFT.Location = New System.Drawing.Point(3, NumColNumeroLotto)
        Me.RigaOFT.Name = "RigaOFT"
        Me.RigaOFT.Size = New System.Drawing.Size(1095, 286)
        Me.RigaOFT.TabIndex = 0
        Me.RigaOFT.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiaToolStripMenuItem, Me.TagliaToolStripMenuItem, Me.IncollaToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(110, 70)
        '
        'CopiaToolStripMenuItem
        '
        Me.CopiaToolStripMenuItem.Image = CType(resources.GetObject("CopiaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopiaToolStripMenuItem.Name = "CopiaToolStripMenuItem"
        Me.CopiaToolStripMenuItem.Size = New System.Drawing.Size(109, NumColPulsanteGiu)
        Me.CopiaToolStripMenuItem.Text = "Copia"
        '
        'TagliaToolStripMenuItem
        '
        Me.TagliaToolStripMenuItem.Image = CType(resources.GetObject("TagliaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TagliaToolStripMenuItem.Name = "TagliaToolStripMenuItem"
        Me.TagliaToolStripMenuItem.Size = New System.Drawing.Size(109, NumColPulsanteGiu)
        Me.TagliaToolStripMenuItem.Text = "Taglia"
        '
        'IncollaToolStripMenuItem
        '
        Me.IncollaToolStripMenuItem.Image = CType(resources.GetObject("IncollaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IncollaToolStripMenuItem.Name = "IncollaToolStripMenuItem"
        Me.IncollaToolStripMenuItem.Size = New System.Drawing.Size(109, NumColPulsanteGiu)
        Me.IncollaToolStripMenuItem.Text = "Incolla"
        '
        'GroupBoxOggettoOFT
        '
        Me.GroupBoxOggettoOFT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxOggettoOFT.Controls.Add(Me.LabelCopriOggettoOFT)
        Me.GroupBoxOggettoOFT.Controls.Add(Me.OggettoOFT)
        Me.GroupBoxOggettoOFT.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxOggettoOFT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxOggettoOFT.Location = New System.Drawing.Point(3, 1)
        Me.GroupBoxOggettoOFT.Name = "GroupBoxOggettoOFT"
        Me.GroupBoxOggettoOFT.Size = New System.Drawing.Size(1249, 39)
        Me.GroupBoxOggettoOFT.TabIndex = 251
        Me.GroupBoxOggettoOFT.TabStop = False
        '
        'LabelCopriOggettoOFT
        '
        Me.LabelCopriOggettoOFT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCopriOggettoOFT.BackColor = System.Drawing.Color.White
        Me.LabelCopriOggettoOFT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCopriOggettoOFT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopriOggettoOFT.ForeColor = System.Drawing.Color.Silver
        Me.LabelCopriOggettoOFT.Location = New System.Drawing.Point(7, 15)
        Me.LabelCopriOggettoOFT.Name = "LabelCopriOggettoOFT"
        Me.LabelCopriOggettoOFT.Size = New System.Drawing.Size(1235, 17)
        Me.LabelCopriOggettoOFT.TabIndex = 117
        Me.LabelCopriOggettoOFT.Text = "Oggetto ..."
        '
        'OggettoOFT
        '
        Me.OggettoOFT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OggettoOFT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OggettoOFT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OggettoOFT.Location = New System.Drawing.Point(5, 13)
        Me.OggettoOFT.Name = "OggettoOFT"
        Me.OggettoOFT.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OggettoOFT.Size = New System.Drawing.Size(1240, 21)
        Me.OggettoOFT.TabIndex = 0
        '
        'GroupBox18
        '
        Me.GroupBox18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox18.Controls.Add(Me.Label35)
        Me.GroupBox18.Controls.Add(Me.PulsanteCancellaRigaOFT)
        Me.GroupBox18.Controls.Add(Me.PulsanteAggiungiRigaOFT)
        Me.GroupBox18.Controls.Add(Me.GrigliaOFT)
        Me.GroupBox18.Controls.Add(Me.ScrollBarRigheOFT)
        Me.GroupBox18.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox18.Location = New System.Drawing.Point(1112, 36)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(140, 226)
        Me.GroupBox18.TabIndex = 253
        Me.GroupBox18.TabStop = False
        '
        'Label35
        '
        Me.Label35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Gray
        Me.Label35.Location = New System.Drawing.Point(3, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(134, 16)
        Me.Label35.TabIndex = 244
        Me.Label35.Text = "Sezioni"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PulsanteCancellaRigaOFT
        '
        Me.PulsanteCancellaRigaOFT.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PulsanteCancellaRigaOFT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PulsanteCancellaRigaOFT.Image = CType(resources.GetObject("PulsanteCancellaRigaOFT.Image"), System.Drawing.Image)
        Me.PulsanteCancellaRigaOFT.Location = New System.Drawing.Point(60, 199)
        Me.PulsanteCancellaRigaOFT.Name = "PulsanteCancellaRigaOFT"
        Me.PulsanteCancellaRigaOFT.Size = New System.Drawing.Size(55, NumColPulsanteGiu)
        Me.PulsanteCancellaRigaOFT.TabIndex = NumColNumeroLotto
        Me.PulsanteCancellaRigaOFT.TabStop = False
        Me.PulsanteCancellaRigaOFT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PulsanteCancellaRigaOFT.UseVisualStyleBackColor = True
        '
        'PulsanteAggiungiRigaOFT
        '
        Me.PulsanteAggiungiRigaOFT.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PulsanteAggiungiRigaOFT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PulsanteAggiungiRigaOFT.Image = CType(resources.GetObject("PulsanteAggiungiRigaOFT.Image"), System.Drawing.Image)
        Me.PulsanteAggiungiRigaOFT.Location = New System.Drawing.Point(5, 199)
        Me.PulsanteAggiungiRigaOFT.Name = "PulsanteAggiungiRigaOFT"
        Me.PulsanteAggiungiRigaOFT.Size = New System.Drawing.Size(55, NumColPulsanteGiu)
        Me.PulsanteAggiungiRigaOFT.TabIndex = NumColScadenzaLotto
        Me.PulsanteAggiungiRigaOFT.TabStop = False
        Me.PulsanteAggiungiRigaOFT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PulsanteAggiungiRigaOFT.UseVisualStyleBackColor = True
        '
        'GrigliaOFT
        '
        Me.GrigliaOFT.AllowUserToAddRows = False
        Me.GrigliaOFT.AllowUserToDeleteRows = False
        Me.GrigliaOFT.AllowUserToResizeColumns = False
        Me.GrigliaOFT.AllowUserToResizeRows = False
        Me.GrigliaOFT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaOFT.BackgroundColor = System.Drawing.Color.Gainsboro
        Me.GrigliaOFT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaOFT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaOFT.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaOFT.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaOFT.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaOFT.Location = New System.Drawing.Point(6, NumColScadenzaLotto)
        Me.GrigliaOFT.MultiSelect = False
        Me.GrigliaOFT.Name = "GrigliaOFT"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaOFT.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaOFT.RowHeadersVisible = False
        Me.GrigliaOFT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaOFT.Size = New System.Drawing.Size(108, 171)
        Me.GrigliaOFT.TabIndex = 5
        Me.GrigliaOFT.TabStop = False
        '
        'ScrollBarRigheOFT
        '
        Me.ScrollBarRigheOFT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ScrollBarRigheOFT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScrollBarRigheOFT.LargeChange = 1
        Me.ScrollBarRigheOFT.Location = New System.Drawing.Point(115, 10)
        Me.ScrollBarRigheOFT.Maximum = 1
        Me.ScrollBarRigheOFT.Minimum = 1
        Me.ScrollBarRigheOFT.Name = "ScrollBarRigheOFT"
        Me.ScrollBarRigheOFT.Size = New System.Drawing.Size(NumColPulsanteGiu, 209)
        Me.ScrollBarRigheOFT.TabIndex = 4
        Me.ScrollBarRigheOFT.Value = 1
        '
        'GroupBoxTotaliRiga
        '
        Me.GroupBoxTotaliRiga.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxTotaliRiga.Controls.Add(Me.Label32)
        Me.GroupBoxTotaliRiga.Controls.Add(Me.LabelPrezziIvaInclusaOFT)
        Me.GroupBoxTotaliRiga.Controls.Add(Me.Label90)
        Me.GroupBoxTotaliRiga.Controls.Add(Me.Label92)
        Me.GroupBoxTotaliRiga.Controls.Add(Me.QtaOFT)
        Me.GroupBoxTotaliRiga.Controls.Add(Me.CodiceIvaOFT)
        Me.GroupBoxTotaliRiga.Controls.Add(Me.PrezzoUnitarioOFT)
        Me.GroupBoxTotaliRiga.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTotaliRiga.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxTotaliRiga.Location = New System.Drawing.Point(1112, 257)
        Me.GroupBoxTotaliRiga.Name = "GroupBoxTotaliRiga"
        Me.GroupBoxTotaliRiga.Size = New System.Drawing.Size(140, 104)
        Me.GroupBoxTotaliRiga.TabIndex = 252
        Me.GroupBoxTotaliRiga.TabStop = False
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Gray
        Me.Label32.Location = New System.Drawing.Point(3, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(134, 16)
        Me.Label32.TabIndex = 242
        Me.Label32.Text = "Totale Sezione"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPrezziIvaInclusaOFT
        '
        Me.LabelPrezziIvaInclusaOFT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPrezziIvaInclusaOFT.BackColor = System.Drawing.Color.Transparent
        Me.LabelPrezziIvaInclusaOFT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPrezziIvaInclusaOFT.Font = New System.Drawing.Font("Arial", 9.0!, CType(((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                        Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPrezziIvaInclusaOFT.ForeColor = System.Drawing.Color.Blue
        Me.LabelPrezziIvaInclusaOFT.Location = New System.Drawing.Point(5, 53)
        Me.LabelPrezziIvaInclusaOFT.Name = "LabelPrezziIvaInclusaOFT"
        Me.LabelPrezziIvaInclusaOFT.Size = New System.Drawing.Size(53, 19)
        Me.LabelPrezziIvaInclusaOFT.TabIndex = 241
        Me.LabelPrezziIvaInclusaOFT.Text = "Impon.:"
        Me.LabelPrezziIvaInclusaOFT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label90.Location = New System.Drawing.Point(2, 78)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(57, 15)
        Me.Label90.TabIndex = 239
        Me.Label90.Text = "Cod. Iva:"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label92.Location = New System.Drawing.Point(NumColIvato, 32)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(34, 15)
        Me.Label92.TabIndex = 237
        Me.Label92.Text = "Q.tà:"
        '
        'QtaOFT
        '
        Me.QtaOFT.BackColor = System.Drawing.Color.White
        Me.QtaOFT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QtaOFT.Location = New System.Drawing.Point(59, NumColAltriDati)
        Me.QtaOFT.MaxLength = 255
        Me.QtaOFT.Name = "QtaOFT"
        Me.QtaOFT.Size = New System.Drawing.Size(75, 21)
        Me.QtaOFT.TabIndex = 236
        Me.QtaOFT.TabStop = False
        Me.QtaOFT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CodiceIvaOFT
        '
        Me.CodiceIvaOFT.BackColor = System.Drawing.Color.White
        Me.CodiceIvaOFT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceIvaOFT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceIvaOFT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIvaOFT.FormattingEnabled = True
        Me.CodiceIvaOFT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceIvaOFT.ItemHeight = 15
        Me.CodiceIvaOFT.Location = New System.Drawing.Point(59, 75)
        Me.CodiceIvaOFT.MaxDropDownItems = 30
        Me.CodiceIvaOFT.MaxLength = 255
        Me.CodiceIvaOFT.Name = "CodiceIvaOFT"
        Me.CodiceIvaOFT.Size = New System.Drawing.Size(75, NumColImponibile)
        Me.CodiceIvaOFT.TabIndex = 235
        Me.CodiceIvaOFT.TabStop = False
        '
        'PrezzoUnitarioOFT
        '
        Me.PrezzoUnitarioOFT.BackColor = System.Drawing.Color.White
        Me.PrezzoUnitarioOFT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoUnitarioOFT.Location = New System.Drawing.Point(59, 52)
        Me.PrezzoUnitarioOFT.MaxLength = 255
        Me.PrezzoUnitarioOFT.Name = "PrezzoUnitarioOFT"
        Me.PrezzoUnitarioOFT.Size = New System.Drawing.Size(75, 21)
        Me.PrezzoUnitarioOFT.TabIndex = 234
        Me.PrezzoUnitarioOFT.TabStop = False
        Me.PrezzoUnitarioOFT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox19
        '
        Me.GroupBox19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox19.Controls.Add(Me.Label33)
        Me.GroupBox19.Controls.Add(Me.TotaleOFT)
        Me.GroupBox19.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox19.Location = New System.Drawing.Point(1111, 356)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(140, 54)
        Me.GroupBox19.TabIndex = 254
        Me.GroupBox19.TabStop = False
        '
        'Label33
        '
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Location = New System.Drawing.Point(3, 10)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(134, 16)
        Me.Label33.TabIndex = 243
        Me.Label33.Text = "Totale Documento"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TotaleOFT
        '
        Me.TotaleOFT.BackColor = System.Drawing.SystemColors.Info
        Me.TotaleOFT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleOFT.Location = New System.Drawing.Point(6, NumColScadenzaLotto)
        Me.TotaleOFT.MaxLength = 255
        Me.TotaleOFT.Name = "TotaleOFT"
        Me.TotaleOFT.ReadOnly = True
        Me.TotaleOFT.Size = New System.Drawing.Size(128, 21)
        Me.TotaleOFT.TabIndex = 236
        Me.TotaleOFT.TabStop = False
        Me.TotaleOFT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBoxAnnotazioniOFT
        '
        Me.GroupBoxAnnotazioniOFT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxAnnotazioniOFT.Controls.Add(Me.LabelCopriAnnotazioniOFT)
        Me.GroupBoxAnnotazioniOFT.Controls.Add(Me.AnnotazioniOFT)
        Me.GroupBoxAnnotazioniOFT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAnnotazioniOFT.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxAnnotazioniOFT.Location = New System.Drawing.Point(3, 356)
        Me.GroupBoxAnnotazioniOFT.Name = "GroupBoxAnnotazioniOFT"
        Me.GroupBoxAnnotazioniOFT.Size = New System.Drawing.Size(1103, 54)
        Me.GroupBoxAnnotazioniOFT.TabIndex = 250
        Me.GroupBoxAnnotazioniOFT.TabStop = False
        '
        'LabelCopriAnnotazioniOFT
        '
        Me.LabelCopriAnnotazioniOFT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCopriAnnotazioniOFT.BackColor = System.Drawing.Color.White
        Me.LabelCopriAnnotazioniOFT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCopriAnnotazioniOFT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopriAnnotazioniOFT.ForeColor = System.Drawing.Color.Silver
        Me.LabelCopriAnnotazioniOFT.Location = New System.Drawing.Point(7, 14)
        Me.LabelCopriAnnotazioniOFT.Name = "LabelCopriAnnotazioniOFT"
        Me.LabelCopriAnnotazioniOFT.Size = New System.Drawing.Size(1088, 34)
        Me.LabelCopriAnnotazioniOFT.TabIndex = 118
        Me.LabelCopriAnnotazioniOFT.Text = "Annotazioni ..."
        '
        'AnnotazioniOFT
        '
        Me.AnnotazioniOFT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AnnotazioniOFT.BackColor = System.Drawing.Color.White
        Me.AnnotazioniOFT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnotazioniOFT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AnnotazioniOFT.Location = New System.Drawing.Point(5, 12)
        Me.AnnotazioniOFT.Multiline = True
        Me.AnnotazioniOFT.Name = "AnnotazioniOFT"
        Me.AnnotazioniOFT.Size = New System.Drawing.Size(1092, 37)
        Me.AnnotazioniOFT.TabIndex = 0
        Me.AnnotazioniOFT.TabStop = False
        '
        'LabelPrezzoUnitario
        '
        Me.LabelPrezzoUnitario.AutoSize = True
        Me.LabelPrezzoUnitario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPrezzoUnitario.Font = New System.Drawing.Font("Arial", 9.0!, CType(((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                        Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPrezzoUnitario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelPrezzoUnitario.Location = New System.Drawing.Point(776, 905)
        Me.LabelPrezzoUnitario.Name = "LabelPrezzoUnitario"
        Me.LabelPrezzoUnitario.Size = New System.Drawing.Size(50, 15)
        Me.LabelPrezzoUnitario.TabIndex = 238
        Me.LabelPrezzoUnitario.Text = "Prezzo:"
        Me.LabelPrezzoUnitario.Visible = False
        '
        'IvaInclusa
        '
        Me.IvaInclusa.AutoSize = True
        Me.IvaInclusa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IvaInclusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IvaInclusa.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaInclusa.ForeColor = System.Drawing.Color.Maroon
        Me.IvaInclusa.Location = New System.Drawing.Point(624, 878)
        Me.IvaInclusa.Name = "IvaInclusa"
        Me.IvaInclusa.Size = New System.Drawing.Size(91, 20)
        Me.IvaInclusa.TabIndex = 209
        Me.IvaInclusa.Text = "IvaInclusa"
        Me.IvaInclusa.UseVisualStyleBackColor = True
        Me.IvaInclusa.Visible = False
        '
        'GroupBoxParametriDocumento
        '
        Me.GroupBoxParametriDocumento.BackColor = System.Drawing.Color.White
        Me.GroupBoxParametriDocumento.Controls.Add(Me.GroupBox24)
        Me.GroupBoxParametriDocumento.Controls.Add(Me.GroupBox23)
        Me.GroupBoxParametriDocumento.Controls.Add(Me.GroupBox22)
        Me.GroupBoxParametriDocumento.Controls.Add(Me.GroupBox20)
        Me.GroupBoxParametriDocumento.Controls.Add(Me.LabelParametriDocumento)
        Me.GroupBoxParametriDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxParametriDocumento.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxParametriDocumento.Location = New System.Drawing.Point(574, 711)
        Me.GroupBoxParametriDocumento.Name = "GroupBoxParametriDocumento"
        Me.GroupBoxParametriDocumento.Size = New System.Drawing.Size(558, 216)
        Me.GroupBoxParametriDocumento.TabIndex = 239
        Me.GroupBoxParametriDocumento.TabStop = False
        Me.GroupBoxParametriDocumento.Visible = False
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.CreaCredito)
        Me.GroupBox24.Controls.Add(Me.CreaDebito)
        Me.GroupBox24.Enabled = False
        Me.GroupBox24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox24.Location = New System.Drawing.Point(311, NumColScadenzaLotto)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(118, 183)
        Me.GroupBox24.TabIndex = 218
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Scadenze"
        '
        'CreaCredito
        '
        Me.CreaCredito.AutoSize = True
        Me.CreaCredito.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CreaCredito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaCredito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaCredito.ForeColor = System.Drawing.Color.Gray
        Me.CreaCredito.Location = New System.Drawing.Point(18, 16)
        Me.CreaCredito.Name = "CreaCredito"
        Me.CreaCredito.Size = New System.Drawing.Size(93, 19)
        Me.CreaCredito.TabIndex = 202
        Me.CreaCredito.Text = "Crea credito"
        Me.CreaCredito.UseVisualStyleBackColor = True
        '
        'CreaDebito
        '
        Me.CreaDebito.AutoSize = True
        Me.CreaDebito.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CreaDebito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaDebito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaDebito.ForeColor = System.Drawing.Color.Gray
        Me.CreaDebito.Location = New System.Drawing.Point(21, 34)
        Me.CreaDebito.Name = "CreaDebito"
        Me.CreaDebito.Size = New System.Drawing.Size(90, 19)
        Me.CreaDebito.TabIndex = 203
        Me.CreaDebito.Text = "Crea debito"
        Me.CreaDebito.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.InserisciCodiceArticoloFornitore)
        Me.GroupBox23.Controls.Add(Me.Lotti)
        Me.GroupBox23.Controls.Add(Me.EsportazioneXML)
        Me.GroupBox23.Controls.Add(Me.Evaso)
        Me.GroupBox23.Controls.Add(Me.Agenti)
        Me.GroupBox23.Controls.Add(Me.DaTerzi)
        Me.GroupBox23.Controls.Add(Me.Seriali)
        Me.GroupBox23.Enabled = False
        Me.GroupBox23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.ForeColor = System.Drawing.Color.Silver
        Me.GroupBox23.Location = New System.Drawing.Point(432, NumColScadenzaLotto)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(123, 183)
        Me.GroupBox23.TabIndex = 217
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Varie"
        '
        'InserisciCodiceArticoloFornitore
        '
        Me.InserisciCodiceArticoloFornitore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InserisciCodiceArticoloFornitore.AutoSize = True
        Me.InserisciCodiceArticoloFornitore.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InserisciCodiceArticoloFornitore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciCodiceArticoloFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciCodiceArticoloFornitore.ForeColor = System.Drawing.Color.Gray
        Me.InserisciCodiceArticoloFornitore.Location = New System.Drawing.Point(NumColPulsanteGiu, 129)
        Me.InserisciCodiceArticoloFornitore.Name = "InserisciCodiceArticoloFornitore"
        Me.InserisciCodiceArticoloFornitore.Size = New System.Drawing.Size(92, 19)
        Me.InserisciCodiceArticoloFornitore.TabIndex = 214
        Me.InserisciCodiceArticoloFornitore.Text = "Ins. cod. art."
        Me.InserisciCodiceArticoloFornitore.UseVisualStyleBackColor = True
        '
        'Lotti
        '
        Me.Lotti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lotti.AutoSize = True
        Me.Lotti.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Lotti.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub

End Class
