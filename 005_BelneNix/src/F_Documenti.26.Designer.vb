Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Documenti))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ImportoBollo.Location = New System.Drawing.Point(223, 37)
        Me.ImportoBollo.Multiline = True
        Me.ImportoBollo.Name = "ImportoBollo"
        Me.ImportoBollo.Size = New System.Drawing.Size(80, NumColImponibile)
        Me.ImportoBollo.TabIndex = 5
        Me.ImportoBollo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DescrizioneAcconto
        '
        Me.DescrizioneAcconto.BackColor = System.Drawing.Color.White
        Me.DescrizioneAcconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneAcconto.FormattingEnabled = True
        Me.DescrizioneAcconto.IntegralHeight = False
        Me.DescrizioneAcconto.ItemHeight = NumColCarica
        Me.DescrizioneAcconto.Location = New System.Drawing.Point(5, NumColEnasarco)
        Me.DescrizioneAcconto.MaxLength = 255
        Me.DescrizioneAcconto.Name = "DescrizioneAcconto"
        Me.DescrizioneAcconto.Size = New System.Drawing.Size(92, NumColImponibile)
        Me.DescrizioneAcconto.TabIndex = 0
        '
        'DescrizioneBollo
        '
        Me.DescrizioneBollo.BackColor = System.Drawing.Color.White
        Me.DescrizioneBollo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneBollo.FormattingEnabled = True
        Me.DescrizioneBollo.IntegralHeight = False
        Me.DescrizioneBollo.ItemHeight = NumColCarica
        Me.DescrizioneBollo.Location = New System.Drawing.Point(5, 37)
        Me.DescrizioneBollo.MaxLength = 255
        Me.DescrizioneBollo.Name = "DescrizioneBollo"
        Me.DescrizioneBollo.Size = New System.Drawing.Size(92, NumColImponibile)
        Me.DescrizioneBollo.TabIndex = 3
        '
        'TipoSottraiAggiungi
        '
        Me.TipoSottraiAggiungi.BackColor = System.Drawing.Color.White
        Me.TipoSottraiAggiungi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoSottraiAggiungi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoSottraiAggiungi.FormattingEnabled = True
        Me.TipoSottraiAggiungi.IntegralHeight = False
        Me.TipoSottraiAggiungi.Items.AddRange(New Object() {"", "+", "-"})
        Me.TipoSottraiAggiungi.Location = New System.Drawing.Point(200, NumColScarica)
        Me.TipoSottraiAggiungi.Name = "TipoSottraiAggiungi"
        Me.TipoSottraiAggiungi.Size = New System.Drawing.Size(50, NumColImponibile)
        Me.TipoSottraiAggiungi.TabIndex = 1
        '
        'ImportoSottraiAggiungi
        '
        Me.ImportoSottraiAggiungi.BackColor = System.Drawing.Color.White
        Me.ImportoSottraiAggiungi.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ImportoSottraiAggiungi.Location = New System.Drawing.Point(252, NumColScarica)
        Me.ImportoSottraiAggiungi.Multiline = True
        Me.ImportoSottraiAggiungi.Name = "ImportoSottraiAggiungi"
        Me.ImportoSottraiAggiungi.Size = New System.Drawing.Size(80, NumColImponibile)
        Me.ImportoSottraiAggiungi.TabIndex = 2
        Me.ImportoSottraiAggiungi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DescrizioneSottraiAggiungi
        '
        Me.DescrizioneSottraiAggiungi.BackColor = System.Drawing.Color.White
        Me.DescrizioneSottraiAggiungi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneSottraiAggiungi.FormattingEnabled = True
        Me.DescrizioneSottraiAggiungi.IntegralHeight = False
        Me.DescrizioneSottraiAggiungi.Location = New System.Drawing.Point(5, NumColScarica)
        Me.DescrizioneSottraiAggiungi.MaxLength = 255
        Me.DescrizioneSottraiAggiungi.Name = "DescrizioneSottraiAggiungi"
        Me.DescrizioneSottraiAggiungi.Size = New System.Drawing.Size(193, NumColImponibile)
        Me.DescrizioneSottraiAggiungi.TabIndex = 0
        '
        'QtaInserimentoArticoloInGriglia
        '
        Me.QtaInserimentoArticoloInGriglia.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.QtaInserimentoArticoloInGriglia.BackColor = System.Drawing.Color.White
        Me.QtaInserimentoArticoloInGriglia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QtaInserimentoArticoloInGriglia.Location = New System.Drawing.Point(826, NumColEnasarco)
        Me.QtaInserimentoArticoloInGriglia.Multiline = True
        Me.QtaInserimentoArticoloInGriglia.Name = "QtaInserimentoArticoloInGriglia"
        Me.QtaInserimentoArticoloInGriglia.Size = New System.Drawing.Size(60, NumColImponibile)
        Me.QtaInserimentoArticoloInGriglia.TabIndex = 4
        Me.QtaInserimentoArticoloInGriglia.TabStop = False
        Me.QtaInserimentoArticoloInGriglia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NettoDaPagare
        '
        Me.NettoDaPagare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NettoDaPagare.Location = New System.Drawing.Point(110, 76)
        Me.NettoDaPagare.Name = "NettoDaPagare"
        Me.NettoDaPagare.Size = New System.Drawing.Size(105, NumColOrdinaAFornitore)
        Me.NettoDaPagare.TabIndex = 7
        Me.NettoDaPagare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TotaleDocumento
        '
        Me.TotaleDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleDocumento.Location = New System.Drawing.Point(110, 57)
        Me.TotaleDocumento.Name = "TotaleDocumento"
        Me.TotaleDocumento.Size = New System.Drawing.Size(105, NumColOrdinaAFornitore)
        Me.TotaleDocumento.TabIndex = 5
        Me.TotaleDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TotaleIva
        '
        Me.TotaleIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleIva.Location = New System.Drawing.Point(110, 38)
        Me.TotaleIva.Name = "TotaleIva"
        Me.TotaleIva.Size = New System.Drawing.Size(105, NumColOrdinaAFornitore)
        Me.TotaleIva.TabIndex = 3
        Me.TotaleIva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TotaleImponibile
        '
        Me.TotaleImponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleImponibile.Location = New System.Drawing.Point(110, NumColEvaso)
        Me.TotaleImponibile.Name = "TotaleImponibile"
        Me.TotaleImponibile.Size = New System.Drawing.Size(105, NumColOrdinaAFornitore)
        Me.TotaleImponibile.TabIndex = 1
        Me.TotaleImponibile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(6, NumColEvaso)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(100, NumColOrdinaAFornitore)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Imponibile"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(6, 76)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(100, NumColOrdinaAFornitore)
        Me.Label52.TabIndex = 6
        Me.Label52.Text = "Netto da pagare"
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(6, 57)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(100, NumColOrdinaAFornitore)
        Me.Label51.TabIndex = 4
        Me.Label51.Text = "Totale"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(6, 38)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, NumColOrdinaAFornitore)
        Me.Label29.TabIndex = 2
        Me.Label29.Text = "Iva"
        '
        'VisualizzaSeriali
        '
        Me.VisualizzaSeriali.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisualizzaSeriali.Appearance = System.Windows.Forms.Appearance.Button
        Me.VisualizzaSeriali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaSeriali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaSeriali.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VisualizzaSeriali.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VisualizzaSeriali.Location = New System.Drawing.Point(1, NumColIva)
        Me.VisualizzaSeriali.Name = "VisualizzaSeriali"
        Me.VisualizzaSeriali.Size = New System.Drawing.Size(190, NumColNumeroLotto)
        Me.VisualizzaSeriali.TabIndex = 266
        Me.VisualizzaSeriali.TabStop = False
        Me.VisualizzaSeriali.Text = "Seriali"
        Me.VisualizzaSeriali.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.VisualizzaSeriali.UseVisualStyleBackColor = True
        '
        'NoteDestinazione
        '
        Me.NoteDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteDestinazione.BackColor = System.Drawing.Color.White
        Me.NoteDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteDestinazione.Location = New System.Drawing.Point(3, 100)
        Me.NoteDestinazione.MaxLength = 255
        Me.NoteDestinazione.Multiline = True
        Me.NoteDestinazione.Name = "NoteDestinazione"
        Me.NoteDestinazione.Size = New System.Drawing.Size(375, 64)
        Me.NoteDestinazione.TabIndex = 31
        '
        'TelefonoDestinazione
        '
        Me.TelefonoDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TelefonoDestinazione.BackColor = System.Drawing.Color.White
        Me.TelefonoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelefonoDestinazione.Location = New System.Drawing.Point(197, 78)
        Me.TelefonoDestinazione.MaxLength = 255
        Me.TelefonoDestinazione.Name = "TelefonoDestinazione"
        Me.TelefonoDestinazione.Size = New System.Drawing.Size(181, 21)
        Me.TelefonoDestinazione.TabIndex = 30
        '
        'ProvinciaDestinazione
        '
        Me.ProvinciaDestinazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProvinciaDestinazione.BackColor = System.Drawing.Color.White
        Me.ProvinciaDestinazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ProvinciaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaDestinazione.Location = New System.Drawing.Point(339, 55)
        Me.ProvinciaDestinazione.MaxLength = 2
        Me.ProvinciaDestinazione.Name = "ProvinciaDestinazione"
        Me.ProvinciaDestinazione.Size = New System.Drawing.Size(39, 21)
        Me.ProvinciaDestinazione.TabIndex = 28
        '
        'ComuneDestinazione
        '
        Me.ComuneDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComuneDestinazione.BackColor = System.Drawing.Color.White
        Me.ComuneDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneDestinazione.Location = New System.Drawing.Point(60, 55)
        Me.ComuneDestinazione.MaxLength = 255
        Me.ComuneDestinazione.Name = "ComuneDestinazione"
        Me.ComuneDestinazione.Size = New System.Drawing.Size(278, 21)
        Me.ComuneDestinazione.TabIndex = 27
        '
        'CapDestinazione
        '
        Me.CapDestinazione.BackColor = System.Drawing.Color.White
        Me.CapDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapDestinazione.Location = New System.Drawing.Point(3, 55)
        Me.CapDestinazione.MaxLength = 5
        Me.CapDestinazione.Name = "CapDestinazione"
        Me.CapDestinazione.Size = New System.Drawing.Size(56, 21)
        Me.CapDestinazione.TabIndex = 26
        '
        'IndirizzoDestinazione
        '
        Me.IndirizzoDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IndirizzoDestinazione.BackColor = System.Drawing.Color.White
        Me.IndirizzoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoDestinazione.Location = New System.Drawing.Point(3, 33)
        Me.IndirizzoDestinazione.MaxLength = 255
        Me.IndirizzoDestinazione.Name = "IndirizzoDestinazione"
        Me.IndirizzoDestinazione.Size = New System.Drawing.Size(375, 21)
        Me.IndirizzoDestinazione.TabIndex = 25
        '
        'RagioneSocialeDestinazione
        '
        Me.RagioneSocialeDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RagioneSocialeDestinazione.BackColor = System.Drawing.Color.White
        Me.RagioneSocialeDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeDestinazione.FormattingEnabled = True
        Me.RagioneSocialeDestinazione.IntegralHeight = False
        Me.RagioneSocialeDestinazione.Location = New System.Drawing.Point(60, NumColPrezzoTotale)
        Me.RagioneSocialeDestinazione.MaxLength = 255
        Me.RagioneSocialeDestinazione.Name = "RagioneSocialeDestinazione"
        Me.RagioneSocialeDestinazione.Size = New System.Drawing.Size(244, NumColImponibile)
        Me.RagioneSocialeDestinazione.TabIndex = 24
        '
        'ReportDocumento
        '
        Me.ReportDocumento.Location = New System.Drawing.Point(168, 43)
        Me.ReportDocumento.Name = "ReportDocumento"
        Me.ReportDocumento.Size = New System.Drawing.Size(80, NumColPulsanteSu)
        Me.ReportDocumento.TabIndex = 6
        Me.ReportDocumento.Visible = False
        '
        'GroupBoxArticoli
        '
        Me.GroupBoxArticoli.BackColor = System.Drawing.Color.White
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBoxColori)
        Me.GroupBoxArticoli.Controls.Add(Me.CodiceArticolo)
        Me.GroupBoxArticoli.Controls.Add(Me.Label68)
        Me.GroupBoxArticoli.Controls.Add(Me.QtaInserimentoArticoloInGriglia)
        Me.GroupBoxArticoli.Controls.Add(Me.DescrizioneRic)
        Me.GroupBoxArticoli.Controls.Add(Me.CodiceRic)
        Me.GroupBoxArticoli.Controls.Add(Me.Combo5)
        Me.GroupBoxArticoli.Controls.Add(Me.Combo4)
        Me.GroupBoxArticoli.Controls.Add(Me.GrigliaArticoli)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBoxCampiRinominabili)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox14)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox29)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox4)
        Me.GroupBoxArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxArticoli.Location = New System.Drawing.Point(4, 54)
        Me.GroupBoxArticoli.Name = "GroupBoxArticoli"
        Me.GroupBoxArticoli.Size = New System.Drawing.Size(1051, 217)
        Me.GroupBoxArticoli.TabIndex = 185
        Me.GroupBoxArticoli.TabStop = False
        Me.GroupBoxArticoli.Visible = False
        '
        'GroupBoxColori
        '
        Me.GroupBoxColori.Controls.Add(Me.ColoreSoldi)
        Me.GroupBoxColori.Controls.Add(Me.ColoreSelezioneSezione)
        Me.GroupBoxColori.Controls.Add(Me.ColorePIvaErrata)
        Me.GroupBoxColori.Controls.Add(Me.ColoreRossoRitenuta)
        Me.GroupBoxColori.Controls.Add(Me.ColorePagatoParzialmente)
        Me.GroupBoxColori.Controls.Add(Me.ColoreInfo)
        Me.GroupBoxColori.Controls.Add(Me.ColoreIva)
        Me.GroupBoxColori.Location = New System.Drawing.Point(740, 120)
        Me.GroupBoxColori.Name = "GroupBoxColori"
        Me.GroupBoxColori.Size = New System.Drawing.Size(180, 40)
        Me.GroupBoxColori.TabIndex = 10
        Me.GroupBoxColori.TabStop = False
        Me.GroupBoxColori.Text = "Colori"
        Me.GroupBoxColori.Visible = False
        '
        'ColoreSoldi
        '
        Me.ColoreSoldi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ColoreSoldi.Location = New System.Drawing.Point(6, 16)
        Me.ColoreSoldi.Name = "ColoreSoldi"
        Me.ColoreSoldi.Size = New System.Drawing.Size(NumColOrdinaAFornitore, NumColOrdinaAFornitore)
        Me.ColoreSoldi.TabIndex = 0
        '
        'ColoreSelezioneSezione
        '
        Me.ColoreSelezioneSezione.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ColoreSelezioneSezione.Location = New System.Drawing.Point(NumColIvato, 16)
        Me.ColoreSelezioneSezione.Name = "ColoreSelezioneSezione"
        Me.ColoreSelezioneSezione.Size = New System.Drawing.Size(NumColOrdinaAFornitore, NumColOrdinaAFornitore)
        Me.ColoreSelezioneSezione.TabIndex = 1
        '
        'ColorePIvaErrata
        '
        Me.ColorePIvaErrata.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.ColorePIvaErrata.Location = New System.Drawing.Point(44, 16)
        Me.ColorePIvaErrata.Name = "ColorePIvaErrata"
        Me.ColorePIvaErrata.Size = New System.Drawing.Size(NumColOrdinaAFornitore, NumColOrdinaAFornitore)
        Me.ColorePIvaErrata.TabIndex = 2
        '
        'ColoreRossoRitenuta
        '
        Me.ColoreRossoRitenuta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ColoreRossoRitenuta.Location = New System.Drawing.Point(63, 16)
        Me.ColoreRossoRitenuta.Name = "ColoreRossoRitenuta"
        Me.ColoreRossoRitenuta.Size = New System.Drawing.Size(NumColOrdinaAFornitore, NumColOrdinaAFornitore)
        Me.ColoreRossoRitenuta.TabIndex = 3
        '
        'ColorePagatoParzialmente
        '
        Me.ColorePagatoParzialmente.BackColor = System.Drawing.Color.DarkOrange
        Me.ColorePagatoParzialmente.Location = New System.Drawing.Point(82, 16)
        Me.ColorePagatoParzialmente.Name = "ColorePagatoParzialmente"
        Me.ColorePagatoParzialmente.Size = New System.Drawing.Size(NumColOrdinaAFornitore, NumColOrdinaAFornitore)
        Me.ColorePagatoParzialmente.TabIndex = 4
        '
        'ColoreInfo
        '
        Me.ColoreInfo.BackColor = System.Drawing.SystemColors.Info
        Me.ColoreInfo.Location = New System.Drawing.Point(101, 16)
        Me.ColoreInfo.Name = "ColoreInfo"
        Me.ColoreInfo.Size = New System.Drawing.Size(NumColOrdinaAFornitore, NumColOrdinaAFornitore)
        Me.ColoreInfo.TabIndex = 5
        '
        'ColoreIva
        '
        Me.ColoreIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ColoreIva.Location = New System.Drawing.Point(120, 16)
        Me.ColoreIva.Name = "ColoreIva"
        Me.ColoreIva.Size = New System.Drawing.Size(NumColOrdinaAFornitore, NumColOrdinaAFornitore)
        Me.ColoreIva.TabIndex = 6
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.Location = New System.Drawing.Point(740, 165)
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.Size = New System.Drawing.Size(100, NumColPulsanteSu)
        Me.CodiceArticolo.TabIndex = 11
        Me.CodiceArticolo.TabStop = False
        Me.CodiceArticolo.Visible = False
        '
        'Label68
        '
        Me.Label68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Gray
        Me.Label68.Location = New System.Drawing.Point(788, NumColScarica)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(36, NumColOrdinaAFornitore)
        Me.Label68.TabIndex = 3
        Me.Label68.Text = "Q.tà"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DescrizioneRic
        '
        Me.DescrizioneRic.BackColor = System.Drawing.Color.White
        Me.DescrizioneRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneRic.Location = New System.Drawing.Point(148, NumColEnasarco)
        Me.DescrizioneRic.Multiline = True
        Me.DescrizioneRic.Name = "DescrizioneRic"
        Me.DescrizioneRic.Size = New System.Drawing.Size(260, NumColImponibile)
        Me.DescrizioneRic.TabIndex = 1
        '
        'CodiceRic
        '
        Me.CodiceRic.BackColor = System.Drawing.Color.White
        Me.CodiceRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceRic.Location = New System.Drawing.Point(6, NumColEnasarco)
        Me.CodiceRic.Multiline = True
        Me.CodiceRic.Name = "CodiceRic"
        Me.CodiceRic.Size = New System.Drawing.Size(140, NumColImponibile)
        Me.CodiceRic.TabIndex = 0
        '
        'Combo5
        '
        Me.Combo5.FormattingEnabled = True
        Me.Combo5.Location = New System.Drawing.Point(850, 165)
        Me.Combo5.Name = "Combo5"
        Me.Combo5.Size = New System.Drawing.Size(60, NumColPulsanteSu)
        Me.Combo5.TabIndex = 13
        Me.Combo5.TabStop = False
        Me.Combo5.Visible = False
        '
        'Combo4
        '
        Me.Combo4.FormattingEnabled = True
        Me.Combo4.Location = New System.Drawing.Point(920, 165)
        Me.Combo4.Name = "Combo4"
        Me.Combo4.Size = New System.Drawing.Size(60, NumColPulsanteSu)
        Me.Combo4.TabIndex = 12
        Me.Combo4.TabStop = False
        Me.Combo4.Visible = False
        '
        'GrigliaArticoli
        '
        Me.GrigliaArticoli.AllowUserToAddRows = False
        Me.GrigliaArticoli.AllowUserToDeleteRows = False
        Me.GrigliaArticoli.AllowUserToResizeRows = False
        Me.GrigliaArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaArticoli.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaArticoli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaArticoli.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaArticoli.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaArticoli.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaArticoli.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaArticoli.Location = New System.Drawing.Point(6, 72)
        Me.GrigliaArticoli.MultiSelect = False
        Me.GrigliaArticoli.Name = "GrigliaArticoli"
        Me.GrigliaArticoli.ReadOnly = True
        Me.GrigliaArticoli.RowHeadersVisible = False
        Me.GrigliaArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaArticoli.Size = New System.Drawing.Size(1039, 139)
        Me.GrigliaArticoli.TabIndex = 9
        '
        'GroupBoxCampiRinominabili
        '
        Me.GroupBoxCampiRinominabili.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo1)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo1)
        Me.GroupBoxCampiRinominabili.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCampiRinominabili.Location = New System.Drawing.Point(4, 33)
        Me.GroupBoxCampiRinominabili.Name = "GroupBoxCampiRinominabili"
        Me.GroupBoxCampiRinominabili.Size = New System.Drawing.Size(1043, 37)
        Me.GroupBoxCampiRinominabili.TabIndex = 8
        Me.GroupBoxCampiRinominabili.TabStop = False
        '
        'LabelCampo4
        '
        Me.LabelCampo4.BackColor = System.Drawing.Color.White
        Me.LabelCampo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo4.Location = New System.Drawing.Point(786, 14)
        Me.LabelCampo4.Name = "LabelCampo4"
        Me.LabelCampo4.Size = New System.Drawing.Size(228, NumColOrdinaAFornitore)
        Me.LabelCampo4.TabIndex = 7
        Me.LabelCampo4.Text = "Campo 4 ..."
        Me.LabelCampo4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo3
        '
        Me.LabelCampo3.BackColor = System.Drawing.Color.White
        Me.LabelCampo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo3.Location = New System.Drawing.Point(526, 14)
        Me.LabelCampo3.Name = "LabelCampo3"
        Me.LabelCampo3.Size = New System.Drawing.Size(228, NumColOrdinaAFornitore)
        Me.LabelCampo3.TabIndex = 6
        Me.LabelCampo3.Text = "Campo 3 ..."
        Me.LabelCampo3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo2
        '
        Me.LabelCampo2.BackColor = System.Drawing.Color.White
        Me.LabelCampo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo2.Location = New System.Drawing.Point(266, 14)
        Me.LabelCampo2.Name = "LabelCampo2"
        Me.LabelCampo2.Size = New System.Drawing.Size(228, NumColOrdinaAFornitore)
        Me.LabelCampo2.TabIndex = 5
        Me.LabelCampo2.Text = "Campo 2 ..."
        Me.LabelCampo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo1
        '
        Me.LabelCampo1.BackColor = System.Drawing.Color.White
        Me.LabelCampo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo1.Location = New System.Drawing.Point(6, 14)
        Me.LabelCampo1.Name = "LabelCampo1"
        Me.LabelCampo1.Size = New System.Drawing.Size(228, NumColOrdinaAFornitore)
        Me.LabelCampo1.TabIndex = 4
        Me.LabelCampo1.Text = "Campo 1 ..."
        Me.LabelCampo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo4
        '
        Me.Campo4.BackColor = System.Drawing.Color.White
        Me.Campo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo4.FormattingEnabled = True
        Me.Campo4.IntegralHeight = False
        Me.Campo4.Location = New System.Drawing.Point(784, NumColEnasarco)
        Me.Campo4.Name = "Campo4"
        Me.Campo4.Size = New System.Drawing.Size(254, NumColImponibile)
        Me.Campo4.TabIndex = 3
        '
        'Campo3
        '
        Me.Campo3.BackColor = System.Drawing.Color.White
        Me.Campo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo3.FormattingEnabled = True
        Me.Campo3.IntegralHeight = False
        Me.Campo3.Location = New System.Drawing.Point(524, NumColEnasarco)
        Me.Campo3.Name = "Campo3"
        Me.Campo3.Size = New System.Drawing.Size(254, NumColImponibile)
        Me.Campo3.TabIndex = 2
        '
        'Campo2
        '
        Me.Campo2.BackColor = System.Drawing.Color.White
        Me.Campo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo2.FormattingEnabled = True
        Me.Campo2.IntegralHeight = False
        Me.Campo2.Location = New System.Drawing.Point(264, NumColEnasarco)
        Me.Campo2.Name = "Campo2"
        Me.Campo2.Size = New System.Drawing.Size(254, NumColImponibile)
        Me.Campo2.TabIndex = 1
        '
        'Campo1
        '
        Me.Campo1.BackColor = System.Drawing.Color.White
        Me.Campo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo1.FormattingEnabled = True
        Me.Campo1.IntegralHeight = False
        Me.Campo1.Location = New System.Drawing.Point(4, NumColEnasarco)
        Me.Campo1.Name = "Campo1"
        Me.Campo1.Size = New System.Drawing.Size(254, NumColImponibile)
        Me.Campo1.TabIndex = 0
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Controls.Add(Me.InserisciArticolo)
        Me.GroupBox14.Controls.Add(Me.AggiungiArticolo)
        Me.GroupBox14.Location = New System.Drawing.Point(890, 1)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(157, 35)
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.TabStop = False
        '
        'InserisciArticolo
        '
        Me.InserisciArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciArticolo.Location = New System.Drawing.Point(4, NumColPrezzoTotale)
        Me.InserisciArticolo.Name = "InserisciArticolo"
        Me.InserisciArticolo.Size = New System.Drawing.Size(74, NumColImponibile)
        Me.InserisciArticolo.TabIndex = 0
        Me.InserisciArticolo.TabStop = False
        Me.InserisciArticolo.Text = "Inserisci"
        Me.InserisciArticolo.UseVisualStyleBackColor = True
        '
        'AggiungiArticolo
        '
        Me.AggiungiArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiungiArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiungiArticolo.Location = New System.Drawing.Point(79, NumColPrezzoTotale)
        Me.AggiungiArticolo.Name = "AggiungiArticolo"
        Me.AggiungiArticolo.Size = New System.Drawing.Size(74, NumColImponibile)
        Me.AggiungiArticolo.TabIndex = 1
        Me.AggiungiArticolo.TabStop = False
        Me.AggiungiArticolo.Text = "Aggiungi"
        Me.AggiungiArticolo.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox29.Controls.Add(Me.NascondiPrezzoDiAcquisto)
        Me.GroupBox29.Controls.Add(Me.Label69)
        Me.GroupBox29.Location = New System.Drawing.Point(636, 1)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(150, 35)
        Me.GroupBox29.TabIndex = 6
        Me.GroupBox29.TabStop = False
        '
        'NascondiPrezzoDiAcquisto
        '
        Me.NascondiPrezzoDiAcquisto.AutoSize = True
        Me.NascondiPrezzoDiAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NascondiPrezzoDiAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NascondiPrezzoDiAcquisto.ForeColor = System.Drawing.Color.DimGray
        Me.NascondiPrezzoDiAcquisto.Location = New System.Drawing.Point(58, NumColScarica)
        Me.NascondiPrezzoDiAcquisto.Name = "NascondiPrezzoDiAcquisto"
        Me.NascondiPrezzoDiAcquisto.Size = New System.Drawing.Size(75, NumColEvaso)
        Me.NascondiPrezzoDiAcquisto.TabIndex = 1
        Me.NascondiPrezzoDiAcquisto.TabStop = False
        Me.NascondiPrezzoDiAcquisto.Text = "Nascondi"
        Me.NascondiPrezzoDiAcquisto.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Gray
        Me.Label69.Location = New System.Drawing.Point(3, 15)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(56, NumColOrdinaAFornitore)
        Me.Label69.TabIndex = 0
        Me.Label69.Text = "Acquisto"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CercaIniziali)
        Me.GroupBox4.Controls.Add(Me.Label99)
        Me.GroupBox4.Controls.Add(Me.CercaInQualunqueParte)
        Me.GroupBox4.Location = New System.Drawing.Point(412, 1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(220, 35)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        '
        'CercaIniziali
        '
        Me.CercaIniziali.AutoSize = True
        Me.CercaIniziali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaIniziali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaIniziali.ForeColor = System.Drawing.Color.DimGray
        Me.CercaIniziali.Location = New System.Drawing.Point(50, NumColScarica)
        Me.CercaIniziali.Name = "CercaIniziali"
        Me.CercaIniziali.Size = New System.Drawing.Size(66, NumColEvaso)
        Me.CercaIniziali.TabIndex = 1
        Me.CercaIniziali.TabStop = True
        Me.CercaIniziali.Text = "Iniziali"
        Me.CercaIniziali.UseVisualStyleBackColor = True
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Gray
        Me.Label99.Location = New System.Drawing.Point(3, 15)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(46, NumColOrdinaAFornitore)
        Me.Label99.TabIndex = 0
        Me.Label99.Text = "Cerca"
        '
        'CercaInQualunqueParte
        '
        Me.CercaInQualunqueParte.AutoSize = True
        Me.CercaInQualunqueParte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaInQualunqueParte.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaInQualunqueParte.ForeColor = System.Drawing.Color.DimGray
        Me.CercaInQualunqueParte.Location = New System.Drawing.Point(118, NumColScarica)
        Me.CercaInQualunqueParte.Name = "CercaInQualunqueParte"
        Me.CercaInQualunqueParte.Size = New System.Drawing.Size(98, NumColEvaso)
        Me.CercaInQualunqueParte.TabIndex = 2
        Me.CercaInQualunqueParte.Text = "In ogni parte"
        Me.CercaInQualunqueParte.UseVisualStyleBackColor = True
        '
        'GroupBoxListinoInUso
        '
        Me.GroupBoxListinoInUso.BackColor = System.Drawing.Color.White
        Me.GroupBoxListinoInUso.Controls.Add(Me.Label18)
        Me.GroupBoxListinoInUso.Controls.Add(Me.ListinoVendita5)
        Me.GroupBoxListinoInUso.Controls.Add(Me.ListinoVendita4)
        Me.GroupBoxListinoInUso.Controls.Add(Me.ListinoVendita3)
        Me.GroupBoxListinoInUso.Controls.Add(Me.ListinoVendita2)
        Me.GroupBoxListinoInUso.Controls.Add(Me.ListinoVendita1)
        Me.GroupBoxListinoInUso.Controls.Add(Me.ListinoAcquisto)
        Me.GroupBoxListinoInUso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxListinoInUso.Location = New System.Drawing.Point(1059, 54)
        Me.GroupBoxListinoInUso.Name = "GroupBoxListinoInUso"
        Me.GroupBoxListinoInUso.Size = New System.Drawing.Size(204, 216)
        Me.GroupBoxListinoInUso.TabIndex = 186
        Me.GroupBoxListinoInUso.TabStop = False
        Me.GroupBoxListinoInUso.Visible = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(6, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(192, NumColOrdinaAFornitore)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Seleziona il listino da usare"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListinoVendita5
        '
        Me.ListinoVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoVendita5.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoVendita5.ForeColor = System.Drawing.Color.Black
        Me.ListinoVendita5.Location = New System.Drawing.Point(6, 182)
        Me.ListinoVendita5.Name = "ListinoVendita5"
        Me.ListinoVendita5.Size = New System.Drawing.Size(192, NumColImponibile)
        Me.ListinoVendita5.TabIndex = 6
        Me.ListinoVendita5.TabStop = False
        Me.ListinoVendita5.Text = "Vendita 5"
        Me.ListinoVendita5.UseVisualStyleBackColor = True
        '
        'ListinoVendita4
        '
        Me.ListinoVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoVendita4.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoVendita4.ForeColor = System.Drawing.Color.Black
        Me.ListinoVendita4.Location = New System.Drawing.Point(6, 155)
        Me.ListinoVendita4.Name = "ListinoVendita4"
        Me.ListinoVendita4.Size = New System.Drawing.Size(192, NumColImponibile)
        Me.ListinoVendita4.TabIndex = 5
        Me.ListinoVendita4.TabStop = False
        Me.ListinoVendita4.Text = "Vendita 4"
        Me.ListinoVendita4.UseVisualStyleBackColor = True
        '
        'ListinoVendita3
        '
        Me.ListinoVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoVendita3.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoVendita3.ForeColor = System.Drawing.Color.Black
        Me.ListinoVendita3.Location = New System.Drawing.Point(6, 128)
        Me.ListinoVendita3.Name = "ListinoVendita3"
        Me.ListinoVendita3.Size = New System.Drawing.Size(192, NumColImponibile)
        Me.ListinoVendita3.TabIndex = 4
        Me.ListinoVendita3.TabStop = False
        Me.ListinoVendita3.Text = "Vendita 3"
        Me.ListinoVendita3.UseVisualStyleBackColor = True
        '
        'ListinoVendita2
        '
        Me.ListinoVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoVendita2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoVendita2.ForeColor = System.Drawing.Color.Black
        Me.ListinoVendita2.Location = New System.Drawing.Point(6, 101)
        Me.ListinoVendita2.Name = "ListinoVendita2"
        Me.ListinoVendita2.Size = New System.Drawing.Size(192, NumColImponibile)
        Me.ListinoVendita2.TabIndex = 3
        Me.ListinoVendita2.TabStop = False
        Me.ListinoVendita2.Text = "Vendita 2"
        Me.ListinoVendita2.UseVisualStyleBackColor = True
        '
        'ListinoVendita1
        '
        Me.ListinoVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoVendita1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoVendita1.ForeColor = System.Drawing.Color.Black
        Me.ListinoVendita1.Location = New System.Drawing.Point(6, 74)
        Me.ListinoVendita1.Name = "ListinoVendita1"
        Me.ListinoVendita1.Size = New System.Drawing.Size(192, NumColImponibile)
        Me.ListinoVendita1.TabIndex = 2
        Me.ListinoVendita1.TabStop = False
        Me.ListinoVendita1.Text = "Vendita 1"
        Me.ListinoVendita1.UseVisualStyleBackColor = True
        '
        'ListinoAcquisto
        '
        Me.ListinoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoAcquisto.ForeColor = System.Drawing.Color.Black
        Me.ListinoAcquisto.Location = New System.Drawing.Point(6, 40)
        Me.ListinoAcquisto.Name = "ListinoAcquisto"
        Me.ListinoAcquisto.Size = New System.Drawing.Size(192, NumColImponibile)
        Me.ListinoAcquisto.TabIndex = 1
        Me.ListinoAcquisto.TabStop = False
        Me.ListinoAcquisto.Text = "Acquisto"
        Me.ListinoAcquisto.UseVisualStyleBackColor = True
        '
        'ApriMagazzino
        '
        Me.ApriMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriMagazzino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ApriMagazzino.Location = New System.Drawing.Point(1, 53)
        Me.ApriMagazzino.Name = "ApriMagazzino"
        Me.ApriMagazzino.Size = New System.Drawing.Size(192, NumColNumeroLotto)
        Me.ApriMagazzino.TabIndex = 1
        Me.ApriMagazzino.TabStop = False
        Me.ApriMagazzino.Text = "Apri Elenco Articoli"
        Me.ApriMagazzino.UseVisualStyleBackColor = True
        '
        'TimerColonnaDescrizione
        '
        Me.TimerColonnaDescrizione.Interval = 10
        '
        'ResetCampiCommessa
        '
        Me.ResetCampiCommessa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCampiCommessa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiCommessa.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiCommessa.Image = CType(resources.GetObject("ResetCampiCommessa.Image"), System.Drawing.Image)
        Me.ResetCampiCommessa.Location = New System.Drawing.Point(354, 9)
        Me.ResetCampiCommessa.Name = "ResetCampiCommessa"
        Me.ResetCampiCommessa.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.ResetCampiCommessa.TabIndex = 121
        Me.ResetCampiCommessa.TabStop = False
        Me.ResetCampiCommessa.Text = "X"
        Me.ResetCampiCommessa.UseVisualStyleBackColor = True
        '
        'ApriCommessa
        '
        Me.ApriCommessa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApriCommessa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriCommessa.ForeColor = System.Drawing.Color.Black
        Me.ApriCommessa.Image = CType(resources.GetObject("ApriCommessa.Image"), System.Drawing.Image)
        Me.ApriCommessa.Location = New System.Drawing.Point(329, 9)
        Me.ApriCommessa.Name = "ApriCommessa"
        Me.ApriCommessa.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.ApriCommessa.TabIndex = 120
        Me.ApriCommessa.TabStop = False
        Me.ApriCommessa.Text = "»"
        Me.ApriCommessa.UseVisualStyleBackColor = True
        '
        'IndiceCommessa
        '
        Me.IndiceCommessa.BackColor = System.Drawing.Color.Red
        Me.IndiceCommessa.FormattingEnabled = True
        Me.IndiceCommessa.Location = New System.Drawing.Point(164, 103)
        Me.IndiceCommessa.Name = "IndiceCommessa"
        Me.IndiceCommessa.Size = New System.Drawing.Size(48, NumColImponibile)
        Me.IndiceCommessa.TabIndex = 122
        Me.IndiceCommessa.TabStop = False
        Me.IndiceCommessa.Visible = False
        '
        'AnnotazioniCommessa
        '
        Me.AnnotazioniCommessa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AnnotazioniCommessa.BackColor = System.Drawing.Color.White
        Me.AnnotazioniCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnotazioniCommessa.Location = New System.Drawing.Point(3, 56)
        Me.AnnotazioniCommessa.Multiline = True
        Me.AnnotazioniCommessa.Name = "AnnotazioniCommessa"
        Me.AnnotazioniCommessa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AnnotazioniCommessa.Size = New System.Drawing.Size(375, 108)
        Me.AnnotazioniCommessa.TabIndex = 119
        '
        'DescrizioneCommessa
        '
        Me.DescrizioneCommessa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescrizioneCommessa.BackColor = System.Drawing.Color.White
        Me.DescrizioneCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneCommessa.FormattingEnabled = True
        Me.DescrizioneCommessa.IntegralHeight = False
        Me.DescrizioneCommessa.Location = New System.Drawing.Point(81, NumColPrezzoTotale)
        Me.DescrizioneCommessa.MaxLength = 255
        Me.DescrizioneCommessa.Name = "DescrizioneCommessa"
        Me.DescrizioneCommessa.Size = New System.Drawing.Size(246, NumColImponibile)
        Me.DescrizioneCommessa.TabIndex = 118
        '
        'CodiceCommessa
        '
        Me.CodiceCommessa.BackColor = System.Drawing.Color.White
        Me.CodiceCommessa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCommessa.Location = New System.Drawing.Point(3, NumColPrezzoTotale)
        Me.CodiceCommessa.MaxLength = 255
        Me.CodiceCommessa.Multiline = True
        Me.CodiceCommessa.Name = "CodiceCommessa"
        Me.CodiceCommessa.Size = New System.Drawing.Size(76, NumColImponibile)
    End Sub
End Class
