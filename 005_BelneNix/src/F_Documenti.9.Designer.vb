Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart10()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Documenti))
        '
        'LinkLabelChiudiAnteprimaDocumento
        '
        Me.LinkLabelChiudiAnteprimaDocumento.Name = "LinkLabelChiudiAnteprimaDocumento"
        Me.LinkLabelChiudiAnteprimaDocumento.Size = New System.Drawing.Size(114, NumColCarica)
        Me.LinkLabelChiudiAnteprimaDocumento.TabIndex = 338
        Me.LinkLabelChiudiAnteprimaDocumento.TabStop = True
        Me.LinkLabelChiudiAnteprimaDocumento.Text = "Chiudi anteprima ..."
        Me.LinkLabelChiudiAnteprimaDocumento.Visible = False
        Me.LinkLabelChiudiAnteprimaDocumento.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'GroupBox37
        '
        Me.GroupBox37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox37.Controls.Add(Me.DataRiferimentoEnasarco)
        Me.GroupBox37.Controls.Add(Me.InfoEnasarco)
        Me.GroupBox37.Controls.Add(Me.AbilitaEnasarco)
        Me.GroupBox37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox37.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox37.Location = New System.Drawing.Point(568, 568)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(230, 35)
        Me.GroupBox37.TabIndex = 340
        Me.GroupBox37.TabStop = False
        '
        'DataRiferimentoEnasarco
        '
        Me.DataRiferimentoEnasarco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataRiferimentoEnasarco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataRiferimentoEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataRiferimentoEnasarco.ForeColor = System.Drawing.Color.Black
        Me.DataRiferimentoEnasarco.Location = New System.Drawing.Point(154, NumColPrezzoTotale)
        Me.DataRiferimentoEnasarco.Name = "DataRiferimentoEnasarco"
        Me.DataRiferimentoEnasarco.ReadOnly = True
        Me.DataRiferimentoEnasarco.Size = New System.Drawing.Size(73, NumColPulsanteSu)
        Me.DataRiferimentoEnasarco.TabIndex = 245
        Me.DataRiferimentoEnasarco.TabStop = False
        Me.DataRiferimentoEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataRiferimentoEnasarco.Visible = False
        '
        'InfoEnasarco
        '
        Me.InfoEnasarco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoEnasarco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InfoEnasarco.Image = CType(resources.GetObject("InfoEnasarco.Image"), System.Drawing.Image)
        Me.InfoEnasarco.Location = New System.Drawing.Point(209, NumColEnasarco)
        Me.InfoEnasarco.Name = "InfoEnasarco"
        Me.InfoEnasarco.Size = New System.Drawing.Size(16, 16)
        Me.InfoEnasarco.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InfoEnasarco.TabIndex = 244
        Me.InfoEnasarco.TabStop = False
        '
        'AbilitaEnasarco
        '
        Me.AbilitaEnasarco.AutoSize = True
        Me.AbilitaEnasarco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaEnasarco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaEnasarco.Location = New System.Drawing.Point(7, NumColEnasarco)
        Me.AbilitaEnasarco.Name = "AbilitaEnasarco"
        Me.AbilitaEnasarco.Size = New System.Drawing.Size(80, NumColEvaso)
        Me.AbilitaEnasarco.TabIndex = NumColPrezzoTotale
        Me.AbilitaEnasarco.TabStop = False
        Me.AbilitaEnasarco.Text = "Enasarco"
        Me.AbilitaEnasarco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaEnasarco.UseVisualStyleBackColor = True
        '
        'EnasarcoPagato
        '
        Me.EnasarcoPagato.AutoSize = True
        Me.EnasarcoPagato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EnasarcoPagato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EnasarcoPagato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EnasarcoPagato.Location = New System.Drawing.Point(4, 33)
        Me.EnasarcoPagato.Name = "EnasarcoPagato"
        Me.EnasarcoPagato.Size = New System.Drawing.Size(65, NumColEvaso)
        Me.EnasarcoPagato.TabIndex = 200
        Me.EnasarcoPagato.TabStop = False
        Me.EnasarcoPagato.Text = "Pagato"
        Me.EnasarcoPagato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EnasarcoPagato.UseVisualStyleBackColor = True
        '
        'GroupBox38
        '
        Me.GroupBox38.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox38.Controls.Add(Me.LabelCalcoloEnasarco)
        Me.GroupBox38.Controls.Add(Me.GroupBoxEnasarco)
        Me.GroupBox38.Controls.Add(Me.LabelCalcoloEnasarcoImporto)
        Me.GroupBox38.Location = New System.Drawing.Point(568, 598)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(230, 84)
        Me.GroupBox38.TabIndex = 339
        Me.GroupBox38.TabStop = False
        '
        'LabelCalcoloEnasarco
        '
        Me.LabelCalcoloEnasarco.AutoSize = True
        Me.LabelCalcoloEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCalcoloEnasarco.ForeColor = System.Drawing.Color.Gray
        Me.LabelCalcoloEnasarco.Location = New System.Drawing.Point(3, 65)
        Me.LabelCalcoloEnasarco.Name = "LabelCalcoloEnasarco"
        Me.LabelCalcoloEnasarco.Size = New System.Drawing.Size(121, NumColCarica)
        Me.LabelCalcoloEnasarco.TabIndex = 201
        Me.LabelCalcoloEnasarco.Text = "Enasarco del 2018 »"
        Me.LabelCalcoloEnasarco.Visible = False
        '
        'GroupBoxEnasarco
        '
        Me.GroupBoxEnasarco.Controls.Add(Me.PercentualeCalcoloEnasarco)
        Me.GroupBoxEnasarco.Controls.Add(Me.EnasarcoPagato)
        Me.GroupBoxEnasarco.Controls.Add(Me.TotaleEnasarco)
        Me.GroupBoxEnasarco.Controls.Add(Me.TotaleImponibileEnasarco)
        Me.GroupBoxEnasarco.Controls.Add(Me.PercentualeEnasarco)
        Me.GroupBoxEnasarco.Controls.Add(Me.Label45)
        Me.GroupBoxEnasarco.Controls.Add(Me.Label46)
        Me.GroupBoxEnasarco.Controls.Add(Me.Label54)
        Me.GroupBoxEnasarco.Font = New System.Drawing.Font("Microsoft Sans Serif", 3.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxEnasarco.Location = New System.Drawing.Point(4, 7)
        Me.GroupBoxEnasarco.Name = "GroupBoxEnasarco"
        Me.GroupBoxEnasarco.Size = New System.Drawing.Size(222, 56)
        Me.GroupBoxEnasarco.TabIndex = 199
        Me.GroupBoxEnasarco.TabStop = False
        Me.GroupBoxEnasarco.Visible = False
        '
        'PercentualeCalcoloEnasarco
        '
        Me.PercentualeCalcoloEnasarco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercentualeCalcoloEnasarco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercentualeCalcoloEnasarco.Enabled = False
        Me.PercentualeCalcoloEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeCalcoloEnasarco.Location = New System.Drawing.Point(86, 7)
        Me.PercentualeCalcoloEnasarco.Name = "PercentualeCalcoloEnasarco"
        Me.PercentualeCalcoloEnasarco.Size = New System.Drawing.Size(NumColAltriDati, NumColPulsanteSu)
        Me.PercentualeCalcoloEnasarco.TabIndex = NumColArticolo
        Me.PercentualeCalcoloEnasarco.TabStop = False
        Me.PercentualeCalcoloEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TotaleEnasarco
        '
        Me.TotaleEnasarco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleEnasarco.BackColor = System.Drawing.Color.White
        Me.TotaleEnasarco.Cursor = System.Windows.Forms.Cursors.Default
        Me.TotaleEnasarco.Enabled = False
        Me.TotaleEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleEnasarco.Location = New System.Drawing.Point(150, 30)
        Me.TotaleEnasarco.Name = "TotaleEnasarco"
        Me.TotaleEnasarco.ReadOnly = True
        Me.TotaleEnasarco.Size = New System.Drawing.Size(68, NumColPulsanteSu)
        Me.TotaleEnasarco.TabIndex = 8
        Me.TotaleEnasarco.TabStop = False
        Me.TotaleEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleImponibileEnasarco
        '
        Me.TotaleImponibileEnasarco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleImponibileEnasarco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleImponibileEnasarco.Enabled = False
        Me.TotaleImponibileEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleImponibileEnasarco.Location = New System.Drawing.Point(150, 7)
        Me.TotaleImponibileEnasarco.Name = "TotaleImponibileEnasarco"
        Me.TotaleImponibileEnasarco.ReadOnly = True
        Me.TotaleImponibileEnasarco.Size = New System.Drawing.Size(68, NumColPulsanteSu)
        Me.TotaleImponibileEnasarco.TabIndex = NumColRitenuta
        Me.TotaleImponibileEnasarco.TabStop = False
        Me.TotaleImponibileEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PercentualeEnasarco
        '
        Me.PercentualeEnasarco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercentualeEnasarco.Enabled = False
        Me.PercentualeEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeEnasarco.Location = New System.Drawing.Point(4, 7)
        Me.PercentualeEnasarco.Name = "PercentualeEnasarco"
        Me.PercentualeEnasarco.Size = New System.Drawing.Size(38, NumColPulsanteSu)
        Me.PercentualeEnasarco.TabIndex = 6
        Me.PercentualeEnasarco.TabStop = False
        Me.PercentualeEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(44, NumColPrezzoTotale)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, NumColCarica)
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "%  sul"
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(107, 33)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(43, NumColCarica)
        Me.Label46.TabIndex = 9
        Me.Label46.Text = "Totale:"
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(114, NumColPrezzoTotale)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(37, NumColCarica)
        Me.Label54.TabIndex = NumColCarica
        Me.Label54.Text = "%  di:"
        '
        'LabelCalcoloEnasarcoImporto
        '
        Me.LabelCalcoloEnasarcoImporto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCalcoloEnasarcoImporto.ForeColor = System.Drawing.Color.Gray
        Me.LabelCalcoloEnasarcoImporto.Location = New System.Drawing.Point(119, 65)
        Me.LabelCalcoloEnasarcoImporto.Name = "LabelCalcoloEnasarcoImporto"
        Me.LabelCalcoloEnasarcoImporto.Size = New System.Drawing.Size(106, NumColCarica)
        Me.LabelCalcoloEnasarcoImporto.TabIndex = 202
        Me.LabelCalcoloEnasarcoImporto.Text = "0,00"
        Me.LabelCalcoloEnasarcoImporto.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelCalcoloEnasarcoImporto.Visible = False
        '
        'Intestatario
        '
        Me.Intestatario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Intestatario.Appearance = System.Windows.Forms.Appearance.Button
        Me.Intestatario.Checked = True
        Me.Intestatario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Intestatario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Intestatario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Intestatario.Location = New System.Drawing.Point(2, 9)
        Me.Intestatario.Name = "Intestatario"
        Me.Intestatario.Size = New System.Drawing.Size(101, 42)
        Me.Intestatario.TabIndex = 0
        Me.Intestatario.TabStop = True
        Me.Intestatario.Text = "Intestatario    »"
        Me.Intestatario.UseVisualStyleBackColor = True
        '
        'Destinazione
        '
        Me.Destinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Destinazione.Appearance = System.Windows.Forms.Appearance.Button
        Me.Destinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Destinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Destinazione.ForeColor = System.Drawing.Color.DarkGray
        Me.Destinazione.Location = New System.Drawing.Point(2, 51)
        Me.Destinazione.Name = "Destinazione"
        Me.Destinazione.Size = New System.Drawing.Size(101, 35)
        Me.Destinazione.TabIndex = 1
        Me.Destinazione.Text = "Destinazione »"
        Me.Destinazione.UseVisualStyleBackColor = True
        '
        'Commessa
        '
        Me.Commessa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Commessa.Appearance = System.Windows.Forms.Appearance.Button
        Me.Commessa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Commessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Commessa.ForeColor = System.Drawing.Color.DarkGray
        Me.Commessa.Location = New System.Drawing.Point(2, 86)
        Me.Commessa.Name = "Commessa"
        Me.Commessa.Size = New System.Drawing.Size(101, 35)
        Me.Commessa.TabIndex = 2
        Me.Commessa.Text = "Commessa    »"
        Me.Commessa.UseVisualStyleBackColor = True
        '
        'CodiceUfficio
        '
        Me.CodiceUfficio.BackColor = System.Drawing.Color.White
        Me.CodiceUfficio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceUfficio.Location = New System.Drawing.Point(294, 121)
        Me.CodiceUfficio.MaxLength = 7
        Me.CodiceUfficio.Name = "CodiceUfficio"
        Me.CodiceUfficio.Size = New System.Drawing.Size(84, NumColPulsanteSu)
        Me.CodiceUfficio.TabIndex = NumColPrezzoTotale
        '
        'PEC
        '
        Me.PEC.BackColor = System.Drawing.Color.White
        Me.PEC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PEC.Location = New System.Drawing.Point(3, 143)
        Me.PEC.MaxLength = 255
        Me.PEC.Name = "PEC"
        Me.PEC.Size = New System.Drawing.Size(195, NumColPulsanteSu)
        Me.PEC.TabIndex = NumColRitenuta
        '
        'LabelCampoAltro
        '
        Me.LabelCampoAltro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampoAltro.BackColor = System.Drawing.Color.White
        Me.LabelCampoAltro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampoAltro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampoAltro.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCampoAltro.Location = New System.Drawing.Point(201, 145)
        Me.LabelCampoAltro.Name = "LabelCampoAltro"
        Me.LabelCampoAltro.Size = New System.Drawing.Size(175, NumColOrdinaAFornitore)
        Me.LabelCampoAltro.TabIndex = 344
        Me.LabelCampoAltro.Text = "Altro ..."
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox39.Controls.Add(Me.Intestatario)
        Me.GroupBox39.Controls.Add(Me.Commessa)
        Me.GroupBox39.Controls.Add(Me.Destinazione)
        Me.GroupBox39.Controls.Add(Me.LabelCodiceIvaAssociatoAnagrafica)
        Me.GroupBox39.Controls.Add(Me.GroupBoxInfoAnagrafica)
        Me.GroupBox39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox39.Location = New System.Drawing.Point(4, 103)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(105, 168)
        Me.GroupBox39.TabIndex = 345
        Me.GroupBox39.TabStop = False
        '
        'GroupBoxIntestatario
        '
        Me.GroupBoxIntestatario.Controls.Add(Me.VisualizzaEstrattoContoCliente)
        Me.GroupBoxIntestatario.Controls.Add(Me.ComuniTrovati)
        Me.GroupBoxIntestatario.Controls.Add(Me.AggiornaAnagraficaWebService)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelNome)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCognome)
        Me.GroupBoxIntestatario.Controls.Add(Me.Nome)
        Me.GroupBoxIntestatario.Controls.Add(Me.Cognome)
        Me.GroupBoxIntestatario.Controls.Add(Me.Label30)
        Me.GroupBoxIntestatario.Controls.Add(Me.Label17)
        Me.GroupBoxIntestatario.Controls.Add(Me.Panel2)
        Me.GroupBoxIntestatario.Controls.Add(Me.UtentePrivato)
        Me.GroupBoxIntestatario.Controls.Add(Me.PubblicaAmministrazione)
        Me.GroupBoxIntestatario.Controls.Add(Me.AziendaPrivata)
        Me.GroupBoxIntestatario.Controls.Add(Me.CercaAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCodiceAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.CapTrovato)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelNazione)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelProvincia)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelComune)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCap)
        Me.GroupBoxIntestatario.Controls.Add(Me.AnnullaIncolla)
        Me.GroupBoxIntestatario.Controls.Add(Me.CopiaInDestinazione)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCodiceFiscale)
        Me.GroupBoxIntestatario.Controls.Add(Me.ResetCampiAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelPartitaIva)
        Me.GroupBoxIntestatario.Controls.Add(Me.ApriSchedaAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.IncollaAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelPEC)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCodiceUfficio)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelCampoAltro)
        Me.GroupBoxIntestatario.Controls.Add(Me.Comune)
        Me.GroupBoxIntestatario.Controls.Add(Me.Provincia)
        Me.GroupBoxIntestatario.Controls.Add(Me.Stato)
        Me.GroupBoxIntestatario.Controls.Add(Me.ComuneTrovato)
        Me.GroupBoxIntestatario.Controls.Add(Me.ProvinciaTrovata)
        Me.GroupBoxIntestatario.Controls.Add(Me.Altro)
        Me.GroupBoxIntestatario.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.Cap)
        Me.GroupBoxIntestatario.Controls.Add(Me.PartitaIva)
        Me.GroupBoxIntestatario.Controls.Add(Me.CodiceUfficio)
        Me.GroupBoxIntestatario.Controls.Add(Me.PEC)
        Me.GroupBoxIntestatario.Controls.Add(Me.CodiceFiscale)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelIndirizzo)
        Me.GroupBoxIntestatario.Controls.Add(Me.Indirizzo)
        Me.GroupBoxIntestatario.Controls.Add(Me.LabelRagioneSociale)
        Me.GroupBoxIntestatario.Controls.Add(Me.RagioneSociale)
        Me.GroupBoxIntestatario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxIntestatario.Location = New System.Drawing.Point(111, 103)
        Me.GroupBoxIntestatario.Name = "GroupBoxIntestatario"
        Me.GroupBoxIntestatario.Size = New System.Drawing.Size(381, 168)
        Me.GroupBoxIntestatario.TabIndex = 346
        Me.GroupBoxIntestatario.TabStop = False
        '
        'VisualizzaEstrattoContoCliente
        '
        Me.VisualizzaEstrattoContoCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaEstrattoContoCliente.Image = CType(resources.GetObject("VisualizzaEstrattoContoCliente.Image"), System.Drawing.Image)
        Me.VisualizzaEstrattoContoCliente.Location = New System.Drawing.Point(102, 30)
        Me.VisualizzaEstrattoContoCliente.Name = "VisualizzaEstrattoContoCliente"
        Me.VisualizzaEstrattoContoCliente.Size = New System.Drawing.Size(NumColIvato, NumColImponibile)
        Me.VisualizzaEstrattoContoCliente.TabIndex = 368
        Me.VisualizzaEstrattoContoCliente.TabStop = False
        Me.VisualizzaEstrattoContoCliente.UseVisualStyleBackColor = True
        '
        'AggiornaAnagraficaWebService
        '
        Me.AggiornaAnagraficaWebService.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AggiornaAnagraficaWebService.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaAnagraficaWebService.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiornaAnagraficaWebService.ForeColor = System.Drawing.Color.Black
        Me.AggiornaAnagraficaWebService.Image = CType(resources.GetObject("AggiornaAnagraficaWebService.Image"), System.Drawing.Image)
        Me.AggiornaAnagraficaWebService.Location = New System.Drawing.Point(116, 120)
        Me.AggiornaAnagraficaWebService.Name = "AggiornaAnagraficaWebService"
        Me.AggiornaAnagraficaWebService.Size = New System.Drawing.Size(NumColCodiceMagazzino, NumColImponibile)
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
        Me.LabelNome.Location = New System.Drawing.Point(176, 191)
        Me.LabelNome.Name = "LabelNome"
        Me.LabelNome.Size = New System.Drawing.Size(175, NumColOrdinaAFornitore)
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
        Me.LabelCognome.Location = New System.Drawing.Point(5, 187)
        Me.LabelCognome.Name = "LabelCognome"
        Me.LabelCognome.Size = New System.Drawing.Size(166, NumColOrdinaAFornitore)
        Me.LabelCognome.TabIndex = 365
        Me.LabelCognome.Text = "Cognome ..."
        '
        'Nome
        '
        Me.Nome.BackColor = System.Drawing.SystemColors.Info
        Me.Nome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nome.Location = New System.Drawing.Point(174, 188)
        Me.Nome.MaxLength = 255
        Me.Nome.Multiline = True
        Me.Nome.Name = "Nome"
        Me.Nome.Size = New System.Drawing.Size(179, NumColImponibile)
        Me.Nome.TabIndex = 2
        Me.Nome.TabStop = False
        '
        'Cognome
        '
        Me.Cognome.BackColor = System.Drawing.SystemColors.Info
        Me.Cognome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cognome.Location = New System.Drawing.Point(3, 184)
        Me.Cognome.MaxLength = 255
        Me.Cognome.Multiline = True
        Me.Cognome.Name = "Cognome"
        Me.Cognome.Size = New System.Drawing.Size(170, NumColImponibile)
        Me.Cognome.TabIndex = 1
        Me.Cognome.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(183, NumColPrezzoTotale)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(NumColPrezzoTotale, NumColCarica)
        Me.Label30.TabIndex = 362
        Me.Label30.Text = "/"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(82, NumColPrezzoTotale)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(NumColPrezzoTotale, NumColCarica)
        Me.Label17.TabIndex = 361
        Me.Label17.Text = "/"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.Location = New System.Drawing.Point(3, NumColNumeroLotto)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(374, 3)
        Me.Panel2.TabIndex = 357
        '
        'UtentePrivato
        '
        Me.UtentePrivato.AutoSize = True
        Me.UtentePrivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UtentePrivato.Location = New System.Drawing.Point(109, 8)
        Me.UtentePrivato.Name = "UtentePrivato"
        Me.UtentePrivato.Size = New System.Drawing.Size(62, NumColEvaso)
        Me.UtentePrivato.TabIndex = 360
        Me.UtentePrivato.Text = "Privato"
        Me.UtentePrivato.UseVisualStyleBackColor = True
        '
        'PubblicaAmministrazione
        '
        Me.PubblicaAmministrazione.AutoSize = True
        Me.PubblicaAmministrazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PubblicaAmministrazione.Location = New System.Drawing.Point(212, 8)
        Me.PubblicaAmministrazione.Name = "PubblicaAmministrazione"
        Me.PubblicaAmministrazione.Size = New System.Drawing.Size(167, NumColEvaso)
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
        Me.AziendaPrivata.Location = New System.Drawing.Point(6, 8)
        Me.AziendaPrivata.Name = "AziendaPrivata"
        Me.AziendaPrivata.Size = New System.Drawing.Size(70, NumColEvaso)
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
        Me.CercaAnagrafica.Location = New System.Drawing.Point(353, 52)
        Me.CercaAnagrafica.Name = "CercaAnagrafica"
        Me.CercaAnagrafica.Size = New System.Drawing.Size(NumColCodiceMagazzino, NumColIvato)
        Me.CercaAnagrafica.TabIndex = 356
        Me.CercaAnagrafica.TabStop = False
        Me.CercaAnagrafica.UseVisualStyleBackColor = True
        '
        'LabelCodiceAnagrafica
        '
        Me.LabelCodiceAnagrafica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.LabelCodiceAnagrafica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceAnagrafica.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCodiceAnagrafica.Location = New System.Drawing.Point(4, 33)
        Me.LabelCodiceAnagrafica.Name = "LabelCodiceAnagrafica"
        Me.LabelCodiceAnagrafica.Size = New System.Drawing.Size(71, NumColOrdinaAFornitore)
        Me.LabelCodiceAnagrafica.TabIndex = 355
        Me.LabelCodiceAnagrafica.Text = "Codice ..."
        '
        'LabelNazione
        '
        Me.LabelNazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNazione.BackColor = System.Drawing.Color.White
        Me.LabelNazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelNazione.Location = New System.Drawing.Point(295, 101)
        Me.LabelNazione.Name = "LabelNazione"
        Me.LabelNazione.Size = New System.Drawing.Size(80, NumColOrdinaAFornitore)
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
        Me.LabelProvincia.Location = New System.Drawing.Point(268, 101)
        Me.LabelProvincia.Name = "LabelProvincia"
        Me.LabelProvincia.Size = New System.Drawing.Size(NumColImponibile, NumColOrdinaAFornitore)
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
        Me.LabelComune.Location = New System.Drawing.Point(47, 101)
        Me.LabelComune.Name = "LabelComune"
        Me.LabelComune.Size = New System.Drawing.Size(218, NumColOrdinaAFornitore)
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
        Me.LabelCap.Location = New System.Drawing.Point(4, 101)
        Me.LabelCap.Name = "LabelCap"
        Me.LabelCap.Size = New System.Drawing.Size(38, NumColOrdinaAFornitore)
        Me.LabelCap.TabIndex = 349
        Me.LabelCap.Text = "Cap"
        '
        'LabelCodiceFiscale
        '
        Me.LabelCodiceFiscale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceFiscale.BackColor = System.Drawing.Color.White
        Me.LabelCodiceFiscale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceFiscale.ForeColor = System.Drawing.Color.LightGray
        Me.LabelCodiceFiscale.Location = New System.Drawing.Point(143, 123)
        Me.LabelCodiceFiscale.Name = "LabelCodiceFiscale"
        Me.LabelCodiceFiscale.Size = New System.Drawing.Size(148, NumColOrdinaAFornitore)
        Me.LabelCodiceFiscale.TabIndex = 348
        Me.LabelCodiceFiscale.Text = "Codice Fiscale"
        '
        'LabelPartitaIva
        '
        Me.LabelPartitaIva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPartitaIva.BackColor = System.Drawing.Color.White
        Me.LabelPartitaIva.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPartitaIva.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPartitaIva.Location = New System.Drawing.Point(4, 123)
        Me.LabelPartitaIva.Name = "LabelPartitaIva"
        Me.LabelPartitaIva.Size = New System.Drawing.Size(135, NumColOrdinaAFornitore)
        Me.LabelPartitaIva.TabIndex = 347
        Me.LabelPartitaIva.Text = "Partita Iva ..."
        '
        'LabelPEC
        '
        Me.LabelPEC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPEC.BackColor = System.Drawing.Color.White
        Me.LabelPEC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPEC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPEC.ForeColor = System.Drawing.Color.LightGray
        Me.LabelPEC.Location = New System.Drawing.Point(4, 145)
        Me.LabelPEC.Name = "LabelPEC"
        Me.LabelPEC.Size = New System.Drawing.Size(192, NumColOrdinaAFornitore)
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
        Me.LabelCodiceUfficio.Location = New System.Drawing.Point(295, 123)
        Me.LabelCodiceUfficio.Name = "LabelCodiceUfficio"
        Me.LabelCodiceUfficio.Size = New System.Drawing.Size(80, NumColOrdinaAFornitore)
        Me.LabelCodiceUfficio.TabIndex = 345
        Me.LabelCodiceUfficio.Text = "Codice Sdi ..."
        '
        'LabelIndirizzo
        '
        Me.LabelIndirizzo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIndirizzo.BackColor = System.Drawing.Color.White
        Me.LabelIndirizzo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIndirizzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndirizzo.ForeColor = System.Drawing.Color.LightGray
        Me.LabelIndirizzo.Location = New System.Drawing.Point(4, 79)
        Me.LabelIndirizzo.Name = "LabelIndirizzo"
        Me.LabelIndirizzo.Size = New System.Drawing.Size(371, NumColOrdinaAFornitore)
        Me.LabelIndirizzo.TabIndex = 353
        Me.LabelIndirizzo.Text = "Indirizzo ..."
        '
        'LabelRagioneSociale
        '
        Me.LabelRagioneSociale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelRagioneSociale.BackColor = System.Drawing.Color.White
        Me.LabelRagioneSociale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRagioneSociale.ForeColor = System.Drawing.Color.LightGray
        Me.LabelRagioneSociale.Location = New System.Drawing.Point(4, 56)
        Me.LabelRagioneSociale.Name = "LabelRagioneSociale"
        Me.LabelRagioneSociale.Size = New System.Drawing.Size(347, NumColEvaso)
        Me.LabelRagioneSociale.TabIndex = 354
        Me.LabelRagioneSociale.Text = "Ragione Sociale ..."
        '
        'GroupBoxDestinazione
        '
        Me.GroupBoxDestinazione.Controls.Add(Me.ComuniTrovati2)
        Me.GroupBoxDestinazione.Controls.Add(Me.CercaDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.CodiceDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.IndiceDestinazione)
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
        Me.GroupBoxDestinazione.Location = New System.Drawing.Point(111, 103)
        Me.GroupBoxDestinazione.Name = "GroupBoxDestinazione"
        Me.GroupBoxDestinazione.Size = New System.Drawing.Size(381, 169)
        Me.GroupBoxDestinazione.TabIndex = 347
        Me.GroupBoxDestinazione.TabStop = False
        Me.GroupBoxDestinazione.Visible = False
        '
        'CercaDestinazione
        '
        Me.CercaDestinazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CercaDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaDestinazione.ForeColor = System.Drawing.Color.Black
        Me.CercaDestinazione.Image = CType(resources.GetObject("CercaDestinazione.Image"), System.Drawing.Image)
        Me.CercaDestinazione.Location = New System.Drawing.Point(305, 9)
        Me.CercaDestinazione.Name = "CercaDestinazione"
        Me.CercaDestinazione.Size = New System.Drawing.Size(NumColCodiceMagazzino, NumColIvato)
        Me.CercaDestinazione.TabIndex = 364
        Me.CercaDestinazione.TabStop = False
        Me.CercaDestinazione.UseVisualStyleBackColor = True
        '
        'CodiceDestinazione
        '
        Me.CodiceDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceDestinazione.Enabled = False
        Me.CodiceDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDestinazione.Location = New System.Drawing.Point(3, NumColPrezzoTotale)
        Me.CodiceDestinazione.Multiline = True
        Me.CodiceDestinazione.Name = "CodiceDestinazione"
        Me.CodiceDestinazione.ReadOnly = True
        Me.CodiceDestinazione.Size = New System.Drawing.Size(56, NumColImponibile)
        Me.CodiceDestinazione.TabIndex = 363
        Me.CodiceDestinazione.TabStop = False
        '
        'LabelNoteDestinazione
        '
        Me.LabelNoteDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNoteDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelNoteDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNoteDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNoteDestinazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelNoteDestinazione.Location = New System.Drawing.Point(5, 102)
        Me.LabelNoteDestinazione.Name = "LabelNoteDestinazione"
        Me.LabelNoteDestinazione.Size = New System.Drawing.Size(371, 60)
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
        Me.LabelTelefonoDestinazione.Location = New System.Drawing.Point(199, 80)
        Me.LabelTelefonoDestinazione.Name = "LabelTelefonoDestinazione"
        Me.LabelTelefonoDestinazione.Size = New System.Drawing.Size(177, NumColOrdinaAFornitore)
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
        Me.LabelStatoDestinazione.Location = New System.Drawing.Point(4, 80)
        Me.LabelStatoDestinazione.Name = "LabelStatoDestinazione"
        Me.LabelStatoDestinazione.Size = New System.Drawing.Size(190, NumColOrdinaAFornitore)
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
        Me.LabelProvinciaDestinazione.Location = New System.Drawing.Point(340, 58)
        Me.LabelProvinciaDestinazione.Name = "LabelProvinciaDestinazione"
        Me.LabelProvinciaDestinazione.Size = New System.Drawing.Size(36, NumColOrdinaAFornitore)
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
        Me.LabelComuneDestinazione.Location = New System.Drawing.Point(62, 58)
        Me.LabelComuneDestinazione.Name = "LabelComuneDestinazione"
        Me.LabelComuneDestinazione.Size = New System.Drawing.Size(272, NumColOrdinaAFornitore)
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
        Me.LabelCapDestinazione.Location = New System.Drawing.Point(5, 58)
        Me.LabelCapDestinazione.Name = "LabelCapDestinazione"
        Me.LabelCapDestinazione.Size = New System.Drawing.Size(53, NumColOrdinaAFornitore)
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
        Me.LabelRagioneSocialeDestinazione.Location = New System.Drawing.Point(61, NumColArticolo)
        Me.LabelRagioneSocialeDestinazione.Name = "LabelRagioneSocialeDestinazione"
        Me.LabelRagioneSocialeDestinazione.Size = New System.Drawing.Size(238, NumColEvaso)
        Me.LabelRagioneSocialeDestinazione.TabIndex = 355
        Me.LabelRagioneSocialeDestinazione.Text = "Ragione Sociale ..."
        '
        'LabelIndirizzoDestinazione
        '
        Me.LabelIndirizzoDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIndirizzoDestinazione.BackColor = System.Drawing.Color.White
        Me.LabelIndirizzoDestinazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIndirizzoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndirizzoDestinazione.ForeColor = System.Drawing.Color.LightGray
        Me.LabelIndirizzoDestinazione.Location = New System.Drawing.Point(5, 36)
        Me.LabelIndirizzoDestinazione.Name = "LabelIndirizzoDestinazione"
        Me.LabelIndirizzoDestinazione.Size = New System.Drawing.Size(371, NumColOrdinaAFornitore)
        Me.LabelIndirizzoDestinazione.TabIndex = 356
        Me.LabelIndirizzoDestinazione.Text = "Indirizzo ..."
        '
        'GroupBoxCommessa
        '
        Me.GroupBoxCommessa.Controls.Add(Me.LabelCodiceCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.IndiceCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.ResetCampiCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.CodiceCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.ApriCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.DescrizioneCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.LabelAnnotazioniCommessa)
        Me.GroupBoxCommessa.Controls.Add(Me.AnnotazioniCommessa)
        Me.GroupBoxCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
End Class
