Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Documenti))
        '
        'DataDocumento
        '
        Me.DataDocumento.TabStop = False
        Me.DataDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.Label2.Size = New System.Drawing.Size(436, 16)
        Me.Label2.TabIndex = 319
        Me.Label2.Text = "Tipo Documento"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GruppoNumerazione
        '
        Me.GruppoNumerazione.BackColor = System.Drawing.Color.White
        Me.GruppoNumerazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GruppoNumerazione.Location = New System.Drawing.Point(253, NumColOrdinaPerCliente)
        Me.GruppoNumerazione.Name = "GruppoNumerazione"
        Me.GruppoNumerazione.Size = New System.Drawing.Size(80, NumColPulsanteSu)
        Me.GruppoNumerazione.TabIndex = 168
        Me.GruppoNumerazione.Visible = False
        '
        'CodiceDocumento
        '
        Me.CodiceDocumento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumento.FormattingEnabled = True
        Me.CodiceDocumento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceDocumento.ItemHeight = NumColCarica
        Me.CodiceDocumento.Location = New System.Drawing.Point(4, 16)
        Me.CodiceDocumento.MaxDropDownItems = 30
        Me.CodiceDocumento.Name = "CodiceDocumento"
        Me.CodiceDocumento.Size = New System.Drawing.Size(78, NumColImponibile)
        Me.CodiceDocumento.TabIndex = 0
        Me.CodiceDocumento.TabStop = False
        Me.CodiceDocumento.Visible = False
        '
        'TipoDocumento
        '
        Me.TipoDocumento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TipoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumento.Location = New System.Drawing.Point(84, NumColOrdinaPerCliente)
        Me.TipoDocumento.Name = "TipoDocumento"
        Me.TipoDocumento.ReadOnly = True
        Me.TipoDocumento.Size = New System.Drawing.Size(163, NumColPulsanteSu)
        Me.TipoDocumento.TabIndex = 1
        Me.TipoDocumento.TabStop = False
        Me.TipoDocumento.Visible = False
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.Location = New System.Drawing.Point(NumColIva, NumColEvaso)
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(35, NumColSeriale)
        Me.Indice.TabIndex = 167
        Me.Indice.TabStop = False
        Me.Indice.Visible = False
        '
        'ModelloDocumento
        '
        Me.ModelloDocumento.BackColor = System.Drawing.Color.White
        Me.ModelloDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModelloDocumento.Location = New System.Drawing.Point(84, 43)
        Me.ModelloDocumento.Name = "ModelloDocumento"
        Me.ModelloDocumento.Size = New System.Drawing.Size(80, NumColPulsanteSu)
        Me.ModelloDocumento.TabIndex = 208
        Me.ModelloDocumento.Visible = False
        '
        'ModelloX
        '
        Me.ModelloX.AutoSize = True
        Me.ModelloX.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ModelloX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ModelloX.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModelloX.ForeColor = System.Drawing.Color.Maroon
        Me.ModelloX.Location = New System.Drawing.Point(721, 878)
        Me.ModelloX.Name = "ModelloX"
        Me.ModelloX.Size = New System.Drawing.Size(107, NumColSeriale)
        Me.ModelloX.TabIndex = 207
        Me.ModelloX.TabStop = False
        Me.ModelloX.Text = "Semplificato"
        Me.ModelloX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ModelloX.UseVisualStyleBackColor = True
        Me.ModelloX.Visible = False
        '
        'GroupBoxRiferimento
        '
        Me.GroupBoxRiferimento.Controls.Add(Me.InformazioniRiferimento)
        Me.GroupBoxRiferimento.Controls.Add(Me.LabelNumeroDocumentoRiferimento)
        Me.GroupBoxRiferimento.Controls.Add(Me.LabelDataDocumentoRiferimento)
        Me.GroupBoxRiferimento.Controls.Add(Me.NumeroRiferimento)
        Me.GroupBoxRiferimento.Controls.Add(Me.DataRiferimento)
        Me.GroupBoxRiferimento.Controls.Add(Me.Riferimento)
        Me.GroupBoxRiferimento.Controls.Add(Me.LabelRiferimento)
        Me.GroupBoxRiferimento.Enabled = False
        Me.GroupBoxRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxRiferimento.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxRiferimento.Location = New System.Drawing.Point(1580, 847)
        Me.GroupBoxRiferimento.Name = "GroupBoxRiferimento"
        Me.GroupBoxRiferimento.Size = New System.Drawing.Size(228, 99)
        Me.GroupBoxRiferimento.TabIndex = 1
        Me.GroupBoxRiferimento.TabStop = False
        Me.GroupBoxRiferimento.Visible = False
        '
        'InformazioniRiferimento
        '
        Me.InformazioniRiferimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InformazioniRiferimento.Image = CType(resources.GetObject("InformazioniRiferimento.Image"), System.Drawing.Image)
        Me.InformazioniRiferimento.Location = New System.Drawing.Point(7, NumColArticolo)
        Me.InformazioniRiferimento.Name = "InformazioniRiferimento"
        Me.InformazioniRiferimento.Size = New System.Drawing.Size(NumColEnasarco, NumColEnasarco)
        Me.InformazioniRiferimento.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InformazioniRiferimento.TabIndex = 198
        Me.InformazioniRiferimento.TabStop = False
        '
        'LabelNumeroDocumentoRiferimento
        '
        Me.LabelNumeroDocumentoRiferimento.AutoSize = True
        Me.LabelNumeroDocumentoRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroDocumentoRiferimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelNumeroDocumentoRiferimento.Location = New System.Drawing.Point(30, 52)
        Me.LabelNumeroDocumentoRiferimento.Name = "LabelNumeroDocumentoRiferimento"
        Me.LabelNumeroDocumentoRiferimento.Size = New System.Drawing.Size(NumColPulsanteSu, NumColCarica)
        Me.LabelNumeroDocumentoRiferimento.TabIndex = 127
        Me.LabelNumeroDocumentoRiferimento.Text = "N°"
        '
        'LabelDataDocumentoRiferimento
        '
        Me.LabelDataDocumentoRiferimento.AutoSize = True
        Me.LabelDataDocumentoRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDataDocumentoRiferimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelDataDocumentoRiferimento.Location = New System.Drawing.Point(105, 52)
        Me.LabelDataDocumentoRiferimento.Name = "LabelDataDocumentoRiferimento"
        Me.LabelDataDocumentoRiferimento.Size = New System.Drawing.Size(33, NumColCarica)
        Me.LabelDataDocumentoRiferimento.TabIndex = 126
        Me.LabelDataDocumentoRiferimento.Text = "Data"
        '
        'NumeroRiferimento
        '
        Me.NumeroRiferimento.BackColor = System.Drawing.Color.White
        Me.NumeroRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroRiferimento.Location = New System.Drawing.Point(7, 69)
        Me.NumeroRiferimento.Name = "NumeroRiferimento"
        Me.NumeroRiferimento.Size = New System.Drawing.Size(67, NumColPulsanteSu)
        Me.NumeroRiferimento.TabIndex = 1
        Me.NumeroRiferimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataRiferimento
        '
        Me.DataRiferimento.BackColor = System.Drawing.Color.White
        Me.DataRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataRiferimento.Location = New System.Drawing.Point(85, 69)
        Me.DataRiferimento.Name = "DataRiferimento"
        Me.DataRiferimento.Size = New System.Drawing.Size(78, NumColPulsanteSu)
        Me.DataRiferimento.TabIndex = 2
        Me.DataRiferimento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Riferimento
        '
        Me.Riferimento.BackColor = System.Drawing.Color.White
        Me.Riferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riferimento.Location = New System.Drawing.Point(6, NumColAltriDati)
        Me.Riferimento.Name = "Riferimento"
        Me.Riferimento.Size = New System.Drawing.Size(213, NumColPulsanteSu)
        Me.Riferimento.TabIndex = 0
        '
        'LabelRiferimento
        '
        Me.LabelRiferimento.AutoSize = True
        Me.LabelRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRiferimento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelRiferimento.Location = New System.Drawing.Point(NumColPulsanteSu, NumColRitenuta)
        Me.LabelRiferimento.Name = "LabelRiferimento"
        Me.LabelRiferimento.Size = New System.Drawing.Size(71, NumColCarica)
        Me.LabelRiferimento.TabIndex = 123
        Me.LabelRiferimento.Text = "Riferimento"
        '
        'Fatturato
        '
        Me.Fatturato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Fatturato.AutoSize = True
        Me.Fatturato.BackColor = System.Drawing.Color.Transparent
        Me.Fatturato.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Fatturato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fatturato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fatturato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Fatturato.Location = New System.Drawing.Point(42, 4)
        Me.Fatturato.Name = "Fatturato"
        Me.Fatturato.Size = New System.Drawing.Size(145, NumColEvaso)
        Me.Fatturato.TabIndex = 124
        Me.Fatturato.Text = "Documento Fatturato"
        Me.Fatturato.UseVisualStyleBackColor = False
        '
        'ComuniTrovati
        '
        Me.ComuniTrovati.BackColor = System.Drawing.SystemColors.Info
        Me.ComuniTrovati.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ComuniTrovati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuniTrovati.FormattingEnabled = True
        Me.ComuniTrovati.ItemHeight = NumColCarica
        Me.ComuniTrovati.Location = New System.Drawing.Point(46, 60)
        Me.ComuniTrovati.Name = "ComuniTrovati"
        Me.ComuniTrovati.Size = New System.Drawing.Size(220, 62)
        Me.ComuniTrovati.TabIndex = 114
        Me.ComuniTrovati.Visible = False
        '
        'ResetCampiAnagrafica
        '
        Me.ResetCampiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiAnagrafica.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiAnagrafica.Image = CType(resources.GetObject("ResetCampiAnagrafica.Image"), System.Drawing.Image)
        Me.ResetCampiAnagrafica.Location = New System.Drawing.Point(126, 30)
        Me.ResetCampiAnagrafica.Name = "ResetCampiAnagrafica"
        Me.ResetCampiAnagrafica.Size = New System.Drawing.Size(NumColIvato, NumColImponibile)
        Me.ResetCampiAnagrafica.TabIndex = 121
        Me.ResetCampiAnagrafica.TabStop = False
        Me.ResetCampiAnagrafica.UseVisualStyleBackColor = True
        '
        'ApriSchedaAnagrafica
        '
        Me.ApriSchedaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriSchedaAnagrafica.Image = CType(resources.GetObject("ApriSchedaAnagrafica.Image"), System.Drawing.Image)
        Me.ApriSchedaAnagrafica.Location = New System.Drawing.Point(78, 30)
        Me.ApriSchedaAnagrafica.Name = "ApriSchedaAnagrafica"
        Me.ApriSchedaAnagrafica.Size = New System.Drawing.Size(NumColIvato, NumColImponibile)
        Me.ApriSchedaAnagrafica.TabIndex = 120
        Me.ApriSchedaAnagrafica.TabStop = False
        Me.ApriSchedaAnagrafica.UseVisualStyleBackColor = True
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.CodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(3, 31)
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(75, NumColPulsanteSu)
        Me.CodiceAnagrafica.TabIndex = 0
        '
        'Stato
        '
        Me.Stato.BackColor = System.Drawing.Color.White
        Me.Stato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stato.Location = New System.Drawing.Point(294, 99)
        Me.Stato.MaxLength = 2
        Me.Stato.Name = "Stato"
        Me.Stato.Size = New System.Drawing.Size(84, NumColPulsanteSu)
        Me.Stato.TabIndex = 7
        '
        'ProvinciaTrovata
        '
        Me.ProvinciaTrovata.BackColor = System.Drawing.SystemColors.Info
        Me.ProvinciaTrovata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaTrovata.Location = New System.Drawing.Point(267, 79)
        Me.ProvinciaTrovata.Name = "ProvinciaTrovata"
        Me.ProvinciaTrovata.Size = New System.Drawing.Size(NumColCodiceMagazzino, NumColPulsanteSu)
        Me.ProvinciaTrovata.TabIndex = 113
        Me.ProvinciaTrovata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ProvinciaTrovata.Visible = False
        '
        'CapTrovato
        '
        Me.CapTrovato.BackColor = System.Drawing.SystemColors.Info
        Me.CapTrovato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapTrovato.Location = New System.Drawing.Point(3, 79)
        Me.CapTrovato.Name = "CapTrovato"
        Me.CapTrovato.Size = New System.Drawing.Size(42, NumColPulsanteSu)
        Me.CapTrovato.TabIndex = 112
        Me.CapTrovato.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CapTrovato.Visible = False
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(3, NumColRitenuta)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, NumColImponibile)
        Me.IndiceAnagrafica.TabIndex = 3
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'ComuneTrovato
        '
        Me.ComuneTrovato.BackColor = System.Drawing.SystemColors.Info
        Me.ComuneTrovato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneTrovato.Location = New System.Drawing.Point(46, 79)
        Me.ComuneTrovato.Name = "ComuneTrovato"
        Me.ComuneTrovato.Size = New System.Drawing.Size(220, NumColPulsanteSu)
        Me.ComuneTrovato.TabIndex = 111
        Me.ComuneTrovato.Visible = False
        '
        'InfoAnagrafica
        '
        Me.InfoAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoAnagrafica.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InfoAnagrafica.Location = New System.Drawing.Point(3, NumColEnasarco)
        Me.InfoAnagrafica.Name = "InfoAnagrafica"
        Me.InfoAnagrafica.Size = New System.Drawing.Size(91, 34)
        Me.InfoAnagrafica.TabIndex = NumColPulsanteGiu
        Me.InfoAnagrafica.Text = "Anagrafica già presente"
        Me.InfoAnagrafica.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.Color.White
        Me.RagioneSociale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.ItemHeight = NumColCarica
        Me.RagioneSociale.Location = New System.Drawing.Point(3, 53)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(350, NumColImponibile)
        Me.RagioneSociale.TabIndex = 1
        '
        'CodiceFiscale
        '
        Me.CodiceFiscale.BackColor = System.Drawing.Color.White
        Me.CodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFiscale.Location = New System.Drawing.Point(142, 121)
        Me.CodiceFiscale.MaxLength = 255
        Me.CodiceFiscale.Name = "CodiceFiscale"
        Me.CodiceFiscale.Size = New System.Drawing.Size(151, NumColPulsanteSu)
        Me.CodiceFiscale.TabIndex = 9
        '
        'PartitaIva
        '
        Me.PartitaIva.BackColor = System.Drawing.Color.White
        Me.PartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIva.Location = New System.Drawing.Point(3, 121)
        Me.PartitaIva.MaxLength = 255
        Me.PartitaIva.Name = "PartitaIva"
        Me.PartitaIva.Size = New System.Drawing.Size(138, NumColPulsanteSu)
        Me.PartitaIva.TabIndex = 8
        '
        'Provincia
        '
        Me.Provincia.BackColor = System.Drawing.Color.White
        Me.Provincia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Provincia.Location = New System.Drawing.Point(267, 99)
        Me.Provincia.MaxLength = 255
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Size = New System.Drawing.Size(NumColCodiceMagazzino, NumColPulsanteSu)
        Me.Provincia.TabIndex = 6
        Me.Provincia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Comune
        '
        Me.Comune.BackColor = System.Drawing.Color.White
        Me.Comune.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comune.Location = New System.Drawing.Point(46, 99)
        Me.Comune.MaxLength = 255
        Me.Comune.Name = "Comune"
        Me.Comune.Size = New System.Drawing.Size(220, NumColPulsanteSu)
        Me.Comune.TabIndex = 5
        '
        'Cap
        '
        Me.Cap.BackColor = System.Drawing.Color.White
        Me.Cap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cap.Location = New System.Drawing.Point(3, 99)
        Me.Cap.MaxLength = 255
        Me.Cap.Name = "Cap"
        Me.Cap.Size = New System.Drawing.Size(42, NumColPulsanteSu)
        Me.Cap.TabIndex = 4
        Me.Cap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Indirizzo
        '
        Me.Indirizzo.BackColor = System.Drawing.Color.White
        Me.Indirizzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indirizzo.Location = New System.Drawing.Point(3, 77)
        Me.Indirizzo.MaxLength = 255
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Size = New System.Drawing.Size(375, NumColPulsanteSu)
        Me.Indirizzo.TabIndex = 3
        '
        'NascondiScadenzeInStampa
        '
        Me.NascondiScadenzeInStampa.AutoSize = True
        Me.NascondiScadenzeInStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NascondiScadenzeInStampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NascondiScadenzeInStampa.ForeColor = System.Drawing.Color.DimGray
        Me.NascondiScadenzeInStampa.Location = New System.Drawing.Point(7, 30)
        Me.NascondiScadenzeInStampa.Name = "NascondiScadenzeInStampa"
        Me.NascondiScadenzeInStampa.Size = New System.Drawing.Size(171, NumColEvaso)
        Me.NascondiScadenzeInStampa.TabIndex = 189
        Me.NascondiScadenzeInStampa.TabStop = False
        Me.NascondiScadenzeInStampa.Text = "Nascondi scad. in Stampa"
        Me.NascondiScadenzeInStampa.UseVisualStyleBackColor = True
        '
        'UtilizzaScadenzeManuali
        '
        Me.UtilizzaScadenzeManuali.AutoSize = True
        Me.UtilizzaScadenzeManuali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UtilizzaScadenzeManuali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UtilizzaScadenzeManuali.ForeColor = System.Drawing.Color.DimGray
        Me.UtilizzaScadenzeManuali.Location = New System.Drawing.Point(7, NumColRitenuta)
        Me.UtilizzaScadenzeManuali.Name = "UtilizzaScadenzeManuali"
        Me.UtilizzaScadenzeManuali.Size = New System.Drawing.Size(126, NumColEvaso)
        Me.UtilizzaScadenzeManuali.TabIndex = 190
        Me.UtilizzaScadenzeManuali.TabStop = False
        Me.UtilizzaScadenzeManuali.Text = "Scadenze Manuali"
        Me.UtilizzaScadenzeManuali.UseVisualStyleBackColor = True
        '
        'IndiceScadenza
        '
        Me.IndiceScadenza.BackColor = System.Drawing.Color.Red
        Me.IndiceScadenza.Location = New System.Drawing.Point(39, 88)
        Me.IndiceScadenza.Name = "IndiceScadenza"
        Me.IndiceScadenza.Size = New System.Drawing.Size(NumColPulsanteGiu, NumColPulsanteSu)
        Me.IndiceScadenza.TabIndex = 168
        Me.IndiceScadenza.TabStop = False
        Me.IndiceScadenza.Visible = False
        '
        'Pagamento
        '
        Me.Pagamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pagamento.BackColor = System.Drawing.Color.White
        Me.Pagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagamento.FormattingEnabled = True
        Me.Pagamento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pagamento.IntegralHeight = False
        Me.Pagamento.ItemHeight = NumColCarica
        Me.Pagamento.Location = New System.Drawing.Point(NumColAltriDati, 3)
        Me.Pagamento.MaxLength = 255
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.Size = New System.Drawing.Size(292, NumColImponibile)
        Me.Pagamento.TabIndex = 2
        Me.Pagamento.TabStop = False
        '
        'CodicePagamento
        '
        Me.CodicePagamento.Enabled = False
        Me.CodicePagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamento.Location = New System.Drawing.Point(1, 3)
        Me.CodicePagamento.MaxLength = 255
        Me.CodicePagamento.Multiline = True
        Me.CodicePagamento.Name = "CodicePagamento"
        Me.CodicePagamento.ReadOnly = True
        Me.CodicePagamento.Size = New System.Drawing.Size(NumColNumeroLotto, NumColImponibile)
        Me.CodicePagamento.TabIndex = 6
        '
        'InserisciBanca
        '
        Me.InserisciBanca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InserisciBanca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciBanca.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciBanca.Location = New System.Drawing.Point(116, 8)
        Me.InserisciBanca.Name = "InserisciBanca"
        Me.InserisciBanca.Size = New System.Drawing.Size(51, NumColIvato)
        Me.InserisciBanca.TabIndex = 121
        Me.InserisciBanca.TabStop = False
        Me.InserisciBanca.Text = "<<"
        Me.InserisciBanca.UseVisualStyleBackColor = True
        '
        'CodiceBanca
        '
        Me.CodiceBanca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceBanca.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceBanca.FormattingEnabled = True
        Me.CodiceBanca.Location = New System.Drawing.Point(2, 9)
        Me.CodiceBanca.Name = "CodiceBanca"
        Me.CodiceBanca.Size = New System.Drawing.Size(114, NumColImponibile)
        Me.CodiceBanca.TabIndex = 0
        '
        'Bic
        '
        Me.Bic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bic.BackColor = System.Drawing.Color.White
        Me.Bic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bic.Location = New System.Drawing.Point(2, 99)
        Me.Bic.MaxLength = 255
        Me.Bic.Name = "Bic"
        Me.Bic.Size = New System.Drawing.Size(188, NumColPulsanteSu)
        Me.Bic.TabIndex = 4
        '
        'Iban
        '
        Me.Iban.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Iban.BackColor = System.Drawing.Color.White
        Me.Iban.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Iban.Location = New System.Drawing.Point(2, 77)
        Me.Iban.MaxLength = 255
        Me.Iban.Name = "Iban"
        Me.Iban.Size = New System.Drawing.Size(188, NumColPulsanteSu)
        Me.Iban.TabIndex = 3
        '
        'Agenzia
        '
        Me.Agenzia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Agenzia.BackColor = System.Drawing.Color.White
        Me.Agenzia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agenzia.Location = New System.Drawing.Point(2, 55)
        Me.Agenzia.MaxLength = 255
        Me.Agenzia.Name = "Agenzia"
        Me.Agenzia.Size = New System.Drawing.Size(188, NumColPulsanteSu)
        Me.Agenzia.TabIndex = 2
        '
        'Banca
        '
        Me.Banca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Banca.BackColor = System.Drawing.Color.White
        Me.Banca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Banca.Location = New System.Drawing.Point(2, 33)
        Me.Banca.MaxLength = 255
        Me.Banca.Name = "Banca"
        Me.Banca.Size = New System.Drawing.Size(188, NumColPulsanteSu)
        Me.Banca.TabIndex = 1
        '
        'TabBancaPagamento
        '
        Me.TabBancaPagamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabBancaPagamento.Controls.Add(Me.TabPagePagamento)
        Me.TabBancaPagamento.Controls.Add(Me.TabPageRiferimenti)
        Me.TabBancaPagamento.Controls.Add(Me.TabPageFatturazioneElettronica)
        Me.TabBancaPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabBancaPagamento.Location = New System.Drawing.Point(497, 61)
        Me.TabBancaPagamento.Multiline = True
        Me.TabBancaPagamento.Name = "TabBancaPagamento"
        Me.TabBancaPagamento.SelectedIndex = 0
        Me.TabBancaPagamento.Size = New System.Drawing.Size(560, 209)
        Me.TabBancaPagamento.TabIndex = 2
        Me.TabBancaPagamento.TabStop = False
        '
        'TabPagePagamento
        '
        Me.TabPagePagamento.BackColor = System.Drawing.Color.Transparent
        Me.TabPagePagamento.Controls.Add(Me.GroupBox12)
        Me.TabPagePagamento.Controls.Add(Me.GroupBoxTipoPagamentoScadenzeAutomatiche)
        Me.TabPagePagamento.Controls.Add(Me.GroupBoxVuotoPagamenti)
        Me.TabPagePagamento.Controls.Add(Me.PanelInserimentoManualeScadenze)
        Me.TabPagePagamento.Controls.Add(Me.GroupBoxAgente)
        Me.TabPagePagamento.Controls.Add(Me.GroupBox30)
        Me.TabPagePagamento.Controls.Add(Me.GroupBox13)
        Me.TabPagePagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPagePagamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPagePagamento.Location = New System.Drawing.Point(4, NumColIva)
        Me.TabPagePagamento.Name = "TabPagePagamento"
        Me.TabPagePagamento.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePagamento.Size = New System.Drawing.Size(552, 181)
        Me.TabPagePagamento.TabIndex = 0
        Me.TabPagePagamento.Text = "Pagamento e Scadenze"
        Me.TabPagePagamento.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox12.Location = New System.Drawing.Point(550, -3)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(5, 35)
        Me.GroupBox12.TabIndex = 211
        Me.GroupBox12.TabStop = False
        '
        'GroupBoxTipoPagamentoScadenzeAutomatiche
        '
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.Controls.Add(Me.LabelSelezionaPagamento)
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.Controls.Add(Me.ApriPagamento)
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.Controls.Add(Me.CodicePagamento)
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.Controls.Add(Me.Pagamento)
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.Font = New System.Drawing.Font("Arial", 2.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.Location = New System.Drawing.Point(4, 5)
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.Name = "GroupBoxTipoPagamentoScadenzeAutomatiche"
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.Size = New System.Drawing.Size(347, NumColScadenzaLotto)
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.TabIndex = 191
        Me.GroupBoxTipoPagamentoScadenzeAutomatiche.TabStop = False
        '
        'LabelSelezionaPagamento
        '
        Me.LabelSelezionaPagamento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelSelezionaPagamento.BackColor = System.Drawing.Color.White
        Me.LabelSelezionaPagamento.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelSelezionaPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSelezionaPagamento.ForeColor = System.Drawing.Color.Silver
        Me.LabelSelezionaPagamento.Location = New System.Drawing.Point(32, 6)
        Me.LabelSelezionaPagamento.Name = "LabelSelezionaPagamento"
        Me.LabelSelezionaPagamento.Size = New System.Drawing.Size(267, NumColOrdinaAFornitore)
        Me.LabelSelezionaPagamento.TabIndex = 173
        Me.LabelSelezionaPagamento.Text = "Selezione Pagamento ..."
        '
        'ApriPagamento
        '
        Me.ApriPagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApriPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriPagamento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ApriPagamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ApriPagamento.Location = New System.Drawing.Point(321, 2)
        Me.ApriPagamento.Name = "ApriPagamento"
        Me.ApriPagamento.Size = New System.Drawing.Size(NumColCodiceMagazzino, NumColIvato)
        Me.ApriPagamento.TabIndex = 172
        Me.ApriPagamento.TabStop = False
        Me.ApriPagamento.Text = "..."
        Me.ApriPagamento.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ApriPagamento.UseVisualStyleBackColor = True
        '
        'GroupBoxVuotoPagamenti
        '
        Me.GroupBoxVuotoPagamenti.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxVuotoPagamenti.Controls.Add(Me.EsistenzaProvvigioniPerGruppo)
        Me.GroupBoxVuotoPagamenti.Controls.Add(Me.TipoPercentualeAgente)
        Me.GroupBoxVuotoPagamenti.Controls.Add(Me.LabelAgentiDisabilitato)
        Me.GroupBoxVuotoPagamenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxVuotoPagamenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxVuotoPagamenti.Location = New System.Drawing.Point(360, -3)
        Me.GroupBoxVuotoPagamenti.Name = "GroupBoxVuotoPagamenti"
        Me.GroupBoxVuotoPagamenti.Size = New System.Drawing.Size(189, 35)
        Me.GroupBoxVuotoPagamenti.TabIndex = 203
        Me.GroupBoxVuotoPagamenti.TabStop = False
        Me.GroupBoxVuotoPagamenti.Visible = False
        '
        'EsistenzaProvvigioniPerGruppo
        '
        Me.EsistenzaProvvigioniPerGruppo.AutoSize = True
        Me.EsistenzaProvvigioniPerGruppo.Location = New System.Drawing.Point(NumColPulsanteSu, 16)
        Me.EsistenzaProvvigioniPerGruppo.Name = "EsistenzaProvvigioniPerGruppo"
        Me.EsistenzaProvvigioniPerGruppo.Size = New System.Drawing.Size(128, NumColEvaso)
        Me.EsistenzaProvvigioniPerGruppo.TabIndex = 269
        Me.EsistenzaProvvigioniPerGruppo.Text = "ProvvigioniGruppo"
        Me.EsistenzaProvvigioniPerGruppo.UseVisualStyleBackColor = True
        Me.EsistenzaProvvigioniPerGruppo.Visible = False
        '
        'TipoPercentualeAgente
        '
        Me.TipoPercentualeAgente.BackColor = System.Drawing.Color.White
        Me.TipoPercentualeAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoPercentualeAgente.Location = New System.Drawing.Point(86, NumColRitenuta)
        Me.TipoPercentualeAgente.Name = "TipoPercentualeAgente"
        Me.TipoPercentualeAgente.Size = New System.Drawing.Size(76, NumColPulsanteSu)
        Me.TipoPercentualeAgente.TabIndex = 268
        Me.TipoPercentualeAgente.Visible = False
        '
        'LabelAgentiDisabilitato
        '
        Me.LabelAgentiDisabilitato.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAgentiDisabilitato.BackColor = System.Drawing.Color.White
        Me.LabelAgentiDisabilitato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelAgentiDisabilitato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAgentiDisabilitato.ForeColor = System.Drawing.Color.Silver
        Me.LabelAgentiDisabilitato.Location = New System.Drawing.Point(5, NumColPrezzoTotale)
        Me.LabelAgentiDisabilitato.Name = "LabelAgentiDisabilitato"
        Me.LabelAgentiDisabilitato.Size = New System.Drawing.Size(181, NumColPulsanteGiu)
        Me.LabelAgentiDisabilitato.TabIndex = 198
        Me.LabelAgentiDisabilitato.Text = "Abilita Agenti ..."
        Me.LabelAgentiDisabilitato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelInserimentoManualeScadenze
        '
        Me.PanelInserimentoManualeScadenze.BackColor = System.Drawing.Color.White
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.CodicePagamentoScadenza)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.DescrizionePagamentoScadenza)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.ScadenzeAutomatiche)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.ImmagineChiudiParametriDocumento)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.IndiceScadenza)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.ImmagineApriParametriDocumento)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.CreaScadenzeAutomaticamente)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.ScadenzeManuali)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.PulsantePerImmagine)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.DataScadenza)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.InserisciScadenza)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.ImportoScadenza)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.AnnullaSelezioneScadenza)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.CancellaScadenzeVisualizzate)
        Me.PanelInserimentoManualeScadenze.Controls.Add(Me.GrigliaScadenze)
        Me.PanelInserimentoManualeScadenze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelInserimentoManualeScadenze.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PanelInserimentoManualeScadenze.Location = New System.Drawing.Point(1, -3)
        Me.PanelInserimentoManualeScadenze.Name = "PanelInserimentoManualeScadenze"
        Me.PanelInserimentoManualeScadenze.Size = New System.Drawing.Size(353, 183)
        Me.PanelInserimentoManualeScadenze.TabIndex = 206
        Me.PanelInserimentoManualeScadenze.TabStop = False
        '
        'CodicePagamentoScadenza
        '
        Me.CodicePagamentoScadenza.Enabled = False
        Me.CodicePagamentoScadenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamentoScadenza.Location = New System.Drawing.Point(135, 129)
        Me.CodicePagamentoScadenza.MaxLength = 255
        Me.CodicePagamentoScadenza.Multiline = True
        Me.CodicePagamentoScadenza.Name = "CodicePagamentoScadenza"
        Me.CodicePagamentoScadenza.ReadOnly = True
        Me.CodicePagamentoScadenza.Size = New System.Drawing.Size(NumColNumeroLotto, NumColImponibile)
        Me.CodicePagamentoScadenza.TabIndex = 247
        Me.CodicePagamentoScadenza.Visible = False
        '
        'DescrizionePagamentoScadenza
        '
        Me.DescrizionePagamentoScadenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescrizionePagamentoScadenza.BackColor = System.Drawing.Color.White
        Me.DescrizionePagamentoScadenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DescrizionePagamentoScadenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DescrizionePagamentoScadenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizionePagamentoScadenza.FormattingEnabled = True
        Me.DescrizionePagamentoScadenza.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescrizionePagamentoScadenza.IntegralHeight = False
        Me.DescrizionePagamentoScadenza.ItemHeight = NumColCarica
        Me.DescrizionePagamentoScadenza.Location = New System.Drawing.Point(150, NumColPrezzoTotale)
        Me.DescrizionePagamentoScadenza.MaxLength = 255
        Me.DescrizionePagamentoScadenza.Name = "DescrizionePagamentoScadenza"
        Me.DescrizionePagamentoScadenza.Size = New System.Drawing.Size(150, NumColImponibile)
        Me.DescrizionePagamentoScadenza.TabIndex = 2
        '
        'ScadenzeAutomatiche
        '
        Me.ScadenzeAutomatiche.AutoSize = True
        Me.ScadenzeAutomatiche.Checked = True
        Me.ScadenzeAutomatiche.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScadenzeAutomatiche.ForeColor = System.Drawing.Color.DimGray
        Me.ScadenzeAutomatiche.Location = New System.Drawing.Point(NumColScadenzaLotto, 54)
        Me.ScadenzeAutomatiche.Name = "ScadenzeAutomatiche"
        Me.ScadenzeAutomatiche.Size = New System.Drawing.Size(98, NumColEvaso)
        Me.ScadenzeAutomatiche.TabIndex = 181
        Me.ScadenzeAutomatiche.TabStop = True
        Me.ScadenzeAutomatiche.Text = "Automatiche"
        Me.ScadenzeAutomatiche.UseVisualStyleBackColor = True
        Me.ScadenzeAutomatiche.Visible = False
        '
        'ImmagineChiudiParametriDocumento
        '
        Me.ImmagineChiudiParametriDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineChiudiParametriDocumento.Image = CType(resources.GetObject("ImmagineChiudiParametriDocumento.Image"), System.Drawing.Image)
        Me.ImmagineChiudiParametriDocumento.Location = New System.Drawing.Point(219, 46)
        Me.ImmagineChiudiParametriDocumento.Name = "ImmagineChiudiParametriDocumento"
        Me.ImmagineChiudiParametriDocumento.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineChiudiParametriDocumento.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineChiudiParametriDocumento.TabIndex = 244
        Me.ImmagineChiudiParametriDocumento.TabStop = False
        Me.ImmagineChiudiParametriDocumento.Visible = False
        '
        'ImmagineApriParametriDocumento
        '
        Me.ImmagineApriParametriDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineApriParametriDocumento.Image = CType(resources.GetObject("ImmagineApriParametriDocumento.Image"), System.Drawing.Image)
        Me.ImmagineApriParametriDocumento.Location = New System.Drawing.Point(219, 66)
        Me.ImmagineApriParametriDocumento.Name = "ImmagineApriParametriDocumento"
        Me.ImmagineApriParametriDocumento.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineApriParametriDocumento.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineApriParametriDocumento.TabIndex = 245
        Me.ImmagineApriParametriDocumento.TabStop = False
        Me.ImmagineApriParametriDocumento.Visible = False
        '
        'CreaScadenzeAutomaticamente
        '
        Me.CreaScadenzeAutomaticamente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaScadenzeAutomaticamente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaScadenzeAutomaticamente.ForeColor = System.Drawing.Color.Black
        Me.CreaScadenzeAutomaticamente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CreaScadenzeAutomaticamente.Location = New System.Drawing.Point(80, 98)
        Me.CreaScadenzeAutomaticamente.Name = "CreaScadenzeAutomaticamente"
        Me.CreaScadenzeAutomaticamente.Size = New System.Drawing.Size(157, NumColImponibile)
        Me.CreaScadenzeAutomaticamente.TabIndex = 180
        Me.CreaScadenzeAutomaticamente.TabStop = False
        Me.CreaScadenzeAutomaticamente.Text = "Aggiorna Scadenze"
        Me.CreaScadenzeAutomaticamente.UseVisualStyleBackColor = True
        Me.CreaScadenzeAutomaticamente.Visible = False
        '
        'ScadenzeManuali
        '
        Me.ScadenzeManuali.AutoSize = True
        Me.ScadenzeManuali.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScadenzeManuali.ForeColor = System.Drawing.Color.DimGray
        Me.ScadenzeManuali.Location = New System.Drawing.Point(122, 77)
        Me.ScadenzeManuali.Name = "ScadenzeManuali"
        Me.ScadenzeManuali.Size = New System.Drawing.Size(70, NumColEvaso)
        Me.ScadenzeManuali.TabIndex = 182
        Me.ScadenzeManuali.Text = "Manuali"
        Me.ScadenzeManuali.UseVisualStyleBackColor = True
        Me.ScadenzeManuali.Visible = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(154, 50)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, NumColNumeroLotto)
        Me.PulsantePerImmagine.TabIndex = 179
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'DataScadenza
        '
        Me.DataScadenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataScadenza.Location = New System.Drawing.Point(3, NumColPrezzoTotale)
        Me.DataScadenza.MaxLength = 255
        Me.DataScadenza.Multiline = True
        Me.DataScadenza.Name = "DataScadenza"
        Me.DataScadenza.Size = New System.Drawing.Size(74, NumColImponibile)
        Me.DataScadenza.TabIndex = 0
        Me.DataScadenza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataScadenza.WordWrap = False
        '
        'InserisciScadenza
        '
        Me.InserisciScadenza.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InserisciScadenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciScadenza.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciScadenza.ForeColor = System.Drawing.Color.DimGray
        Me.InserisciScadenza.Location = New System.Drawing.Point(300, 9)
        Me.InserisciScadenza.Name = "InserisciScadenza"
        Me.InserisciScadenza.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.InserisciScadenza.TabIndex = 3
        Me.InserisciScadenza.TabStop = False
        Me.InserisciScadenza.Text = "»"
        Me.InserisciScadenza.UseVisualStyleBackColor = True
        '
        'ImportoScadenza
        '
        Me.ImportoScadenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportoScadenza.Location = New System.Drawing.Point(78, NumColPrezzoTotale)
        Me.ImportoScadenza.MaxLength = 255
        Me.ImportoScadenza.Multiline = True
        Me.ImportoScadenza.Name = "ImportoScadenza"
        Me.ImportoScadenza.Size = New System.Drawing.Size(71, NumColImponibile)
        Me.ImportoScadenza.TabIndex = 1
        Me.ImportoScadenza.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ImportoScadenza.WordWrap = False
        '
        'AnnullaSelezioneScadenza
        '
        Me.AnnullaSelezioneScadenza.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AnnullaSelezioneScadenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AnnullaSelezioneScadenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnullaSelezioneScadenza.ForeColor = System.Drawing.Color.Black
        Me.AnnullaSelezioneScadenza.Image = CType(resources.GetObject("AnnullaSelezioneScadenza.Image"), System.Drawing.Image)
        Me.AnnullaSelezioneScadenza.Location = New System.Drawing.Point(296, 49)
        Me.AnnullaSelezioneScadenza.Name = "AnnullaSelezioneScadenza"
        Me.AnnullaSelezioneScadenza.Size = New System.Drawing.Size(NumColIvato, NumColImponibile)
        Me.AnnullaSelezioneScadenza.TabIndex = 171
        Me.AnnullaSelezioneScadenza.TabStop = False
        Me.AnnullaSelezioneScadenza.UseVisualStyleBackColor = True
        Me.AnnullaSelezioneScadenza.Visible = False
        '
        'CancellaScadenzeVisualizzate
        '
        Me.CancellaScadenzeVisualizzate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancellaScadenzeVisualizzate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaScadenzeVisualizzate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaScadenzeVisualizzate.ForeColor = System.Drawing.Color.Black
        Me.CancellaScadenzeVisualizzate.Image = CType(resources.GetObject("CancellaScadenzeVisualizzate.Image"), System.Drawing.Image)
        Me.CancellaScadenzeVisualizzate.Location = New System.Drawing.Point(324, 9)
        Me.CancellaScadenzeVisualizzate.Name = "CancellaScadenzeVisualizzate"
        Me.CancellaScadenzeVisualizzate.Size = New System.Drawing.Size(NumColNumeroLotto, NumColIvato)
        Me.CancellaScadenzeVisualizzate.TabIndex = 169
        Me.CancellaScadenzeVisualizzate.TabStop = False
        Me.CancellaScadenzeVisualizzate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CancellaScadenzeVisualizzate.UseVisualStyleBackColor = True
        '
        'GrigliaScadenze
        '
        Me.GrigliaScadenze.AllowUserToAddRows = False
        Me.GrigliaScadenze.AllowUserToDeleteRows = False
        Me.GrigliaScadenze.AllowUserToResizeColumns = False
        Me.GrigliaScadenze.AllowUserToResizeRows = False
        Me.GrigliaScadenze.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaScadenze.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaScadenze.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaScadenze.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    End Sub

End Class
