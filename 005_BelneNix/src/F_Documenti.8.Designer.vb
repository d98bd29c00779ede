Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Documenti))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.UtilityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StampaEtichetteToolStripMenuItem, Me.CalcolaGuadagnoToolStripMenuItem, Me.ScontaRigheDocumentoToolStripMenuItem, Me.ToolStripMenuItem2, Me.ImportaRigheDaExcelXMLToolStripMenuItem, Me.EsportaRigheInExcel, Me.EsportaArticoliInVenditaAlBancoToolStripMenuItem, Me.InserisciTotaleScontoToolStripMenuItem, Me.ToolStripMenuItem4, Me.LucidatriceLPL80108ToolStripMenuItem})
        Me.UtilityToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UtilityToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.UtilityToolStripMenuItem.Image = CType(resources.GetObject("UtilityToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UtilityToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.UtilityToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.UtilityToolStripMenuItem.Name = "UtilityToolStripMenuItem"
        Me.UtilityToolStripMenuItem.Size = New System.Drawing.Size(70, 50)
        Me.UtilityToolStripMenuItem.Text = "Utility"
        Me.UtilityToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.UtilityToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StampaEtichetteToolStripMenuItem
        '
        Me.StampaEtichetteToolStripMenuItem.Name = "StampaEtichetteToolStripMenuItem"
        Me.StampaEtichetteToolStripMenuItem.Size = New System.Drawing.Size(262, NumColPulsanteGiu)
        Me.StampaEtichetteToolStripMenuItem.Text = "Etichette Documento"
        '
        'CalcolaGuadagnoToolStripMenuItem
        '
        Me.CalcolaGuadagnoToolStripMenuItem.Enabled = False
        Me.CalcolaGuadagnoToolStripMenuItem.Name = "CalcolaGuadagnoToolStripMenuItem"
        Me.CalcolaGuadagnoToolStripMenuItem.Size = New System.Drawing.Size(262, NumColPulsanteGiu)
        Me.CalcolaGuadagnoToolStripMenuItem.Text = "Calcola Guadagno ..."
        '
        'ScontaRigheDocumentoToolStripMenuItem
        '
        Me.ScontaRigheDocumentoToolStripMenuItem.Name = "ScontaRigheDocumentoToolStripMenuItem"
        Me.ScontaRigheDocumentoToolStripMenuItem.Size = New System.Drawing.Size(262, NumColPulsanteGiu)
        Me.ScontaRigheDocumentoToolStripMenuItem.Text = "Sconta Righe Documento"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(259, 6)
        '
        'ImportaRigheDaExcelXMLToolStripMenuItem
        '
        Me.ImportaRigheDaExcelXMLToolStripMenuItem.Name = "ImportaRigheDaExcelXMLToolStripMenuItem"
        Me.ImportaRigheDaExcelXMLToolStripMenuItem.Size = New System.Drawing.Size(262, NumColPulsanteGiu)
        Me.ImportaRigheDaExcelXMLToolStripMenuItem.Text = "Importa Righe da Excel / XML"
        '
        'EsportaRigheInExcel
        '
        Me.EsportaRigheInExcel.Name = "EsportaRigheInExcel"
        Me.EsportaRigheInExcel.Size = New System.Drawing.Size(262, NumColPulsanteGiu)
        Me.EsportaRigheInExcel.Text = "Esporta Righe in Excel"
        '
        'EsportaArticoliInVenditaAlBancoToolStripMenuItem
        '
        Me.EsportaArticoliInVenditaAlBancoToolStripMenuItem.Name = "EsportaArticoliInVenditaAlBancoToolStripMenuItem"
        Me.EsportaArticoliInVenditaAlBancoToolStripMenuItem.Size = New System.Drawing.Size(262, NumColPulsanteGiu)
        Me.EsportaArticoliInVenditaAlBancoToolStripMenuItem.Text = "Esporta Articoli in Vendita al Banco"
        '
        'InserisciTotaleScontoToolStripMenuItem
        '
        Me.InserisciTotaleScontoToolStripMenuItem.Name = "InserisciTotaleScontoToolStripMenuItem"
        Me.InserisciTotaleScontoToolStripMenuItem.Size = New System.Drawing.Size(262, NumColPulsanteGiu)
        Me.InserisciTotaleScontoToolStripMenuItem.Text = "Inserisci Totale Sconto"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(259, 6)
        Me.ToolStripMenuItem4.Visible = False
        '
        'LucidatriceLPL80108ToolStripMenuItem
        '
        Me.LucidatriceLPL80108ToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LucidatriceLPL80108ToolStripMenuItem.Name = "LucidatriceLPL80108ToolStripMenuItem"
        Me.LucidatriceLPL80108ToolStripMenuItem.Size = New System.Drawing.Size(262, NumColPulsanteGiu)
        Me.LucidatriceLPL80108ToolStripMenuItem.Text = "Lucidatrice LPL 80/108"
        Me.LucidatriceLPL80108ToolStripMenuItem.Visible = False
        '
        'QRCode
        '
        Me.QRCode.AutoSize = False
        Me.QRCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QRCode.ForeColor = System.Drawing.Color.Black
        Me.QRCode.Image = CType(resources.GetObject("QRCode.Image"), System.Drawing.Image)
        Me.QRCode.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.QRCode.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.QRCode.Name = "QRCode"
        Me.QRCode.Size = New System.Drawing.Size(70, 50)
        Me.QRCode.Text = "QR-Code"
        Me.QRCode.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.QRCode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'InviaFatturaElettronica
        '
        Me.InviaFatturaElettronica.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.InviaFatturaElettronica.AutoSize = False
        Me.InviaFatturaElettronica.Enabled = False
        Me.InviaFatturaElettronica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InviaFatturaElettronica.ForeColor = System.Drawing.Color.Black
        Me.InviaFatturaElettronica.Image = CType(resources.GetObject("InviaFatturaElettronica.Image"), System.Drawing.Image)
        Me.InviaFatturaElettronica.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.InviaFatturaElettronica.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InviaFatturaElettronica.Name = "InviaFatturaElettronica"
        Me.InviaFatturaElettronica.Size = New System.Drawing.Size(130, 50)
        Me.InviaFatturaElettronica.Text = "Invia / Esporta XML"
        Me.InviaFatturaElettronica.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.InviaFatturaElettronica.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.InviaFatturaElettronica.Visible = False
        '
        'Etichette
        '
        Me.Etichette.AutoSize = False
        Me.Etichette.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StampaEtichettaIntestatario, Me.StampaEtichettaDestinazione, Me.ToolStripMenuItem3, Me.StampaEtichettaRigheDocumento})
        Me.Etichette.Enabled = False
        Me.Etichette.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Etichette.ForeColor = System.Drawing.Color.Black
        Me.Etichette.Image = CType(resources.GetObject("Etichette.Image"), System.Drawing.Image)
        Me.Etichette.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Etichette.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Etichette.Name = "Etichette"
        Me.Etichette.Size = New System.Drawing.Size(80, 50)
        Me.Etichette.Text = "Etichette"
        Me.Etichette.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Etichette.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StampaEtichettaIntestatario
        '
        Me.StampaEtichettaIntestatario.Name = "StampaEtichettaIntestatario"
        Me.StampaEtichettaIntestatario.Size = New System.Drawing.Size(174, NumColPulsanteGiu)
        Me.StampaEtichettaIntestatario.Text = "Intestatario"
        '
        'StampaEtichettaDestinazione
        '
        Me.StampaEtichettaDestinazione.Name = "StampaEtichettaDestinazione"
        Me.StampaEtichettaDestinazione.Size = New System.Drawing.Size(174, NumColPulsanteGiu)
        Me.StampaEtichettaDestinazione.Text = "Destinazione"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(171, 6)
        '
        'StampaEtichettaRigheDocumento
        '
        Me.StampaEtichettaRigheDocumento.Name = "StampaEtichettaRigheDocumento"
        Me.StampaEtichettaRigheDocumento.Size = New System.Drawing.Size(174, NumColPulsanteGiu)
        Me.StampaEtichettaRigheDocumento.Text = "Righe Documento"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ImmagineLucchettoAperto)
        Me.GroupBox10.Controls.Add(Me.ImmagineLucchettoChiuso)
        Me.GroupBox10.Controls.Add(Me.ImmagineAllegati)
        Me.GroupBox10.Controls.Add(Me.ImmagineAllegati1)
        Me.GroupBox10.Location = New System.Drawing.Point(1169, 704)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(152, 96)
        Me.GroupBox10.TabIndex = 316
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "ImmaginiMenu"
        Me.GroupBox10.Visible = False
        '
        'ImmagineLucchettoAperto
        '
        Me.ImmagineLucchettoAperto.Image = CType(resources.GetObject("ImmagineLucchettoAperto.Image"), System.Drawing.Image)
        Me.ImmagineLucchettoAperto.Location = New System.Drawing.Point(NumColCarica, NumColOrdinaPerCliente)
        Me.ImmagineLucchettoAperto.Name = "ImmagineLucchettoAperto"
        Me.ImmagineLucchettoAperto.Size = New System.Drawing.Size(NumColIva, 32)
        Me.ImmagineLucchettoAperto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineLucchettoAperto.TabIndex = 322
        Me.ImmagineLucchettoAperto.TabStop = False
        Me.ImmagineLucchettoAperto.Visible = False
        '
        'ImmagineLucchettoChiuso
        '
        Me.ImmagineLucchettoChiuso.Image = CType(resources.GetObject("ImmagineLucchettoChiuso.Image"), System.Drawing.Image)
        Me.ImmagineLucchettoChiuso.Location = New System.Drawing.Point(NumColCarica, 54)
        Me.ImmagineLucchettoChiuso.Name = "ImmagineLucchettoChiuso"
        Me.ImmagineLucchettoChiuso.Size = New System.Drawing.Size(NumColIvato, 32)
        Me.ImmagineLucchettoChiuso.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineLucchettoChiuso.TabIndex = 323
        Me.ImmagineLucchettoChiuso.TabStop = False
        Me.ImmagineLucchettoChiuso.Visible = False
        '
        'ImmagineAllegati
        '
        Me.ImmagineAllegati.Image = CType(resources.GetObject("ImmagineAllegati.Image"), System.Drawing.Image)
        Me.ImmagineAllegati.Location = New System.Drawing.Point(51, NumColOrdinaPerCliente)
        Me.ImmagineAllegati.Name = "ImmagineAllegati"
        Me.ImmagineAllegati.Size = New System.Drawing.Size(32, 32)
        Me.ImmagineAllegati.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegati.TabIndex = 300
        Me.ImmagineAllegati.TabStop = False
        Me.ImmagineAllegati.Visible = False
        '
        'ImmagineAllegati1
        '
        Me.ImmagineAllegati1.Image = CType(resources.GetObject("ImmagineAllegati1.Image"), System.Drawing.Image)
        Me.ImmagineAllegati1.Location = New System.Drawing.Point(94, NumColEvaso)
        Me.ImmagineAllegati1.Name = "ImmagineAllegati1"
        Me.ImmagineAllegati1.Size = New System.Drawing.Size(32, 32)
        Me.ImmagineAllegati1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegati1.TabIndex = 303
        Me.ImmagineAllegati1.TabStop = False
        Me.ImmagineAllegati1.Visible = False
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1266, 6)
        Me.ProgressBarMenu.TabIndex = 317
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Indice)
        Me.GroupBox1.Controls.Add(Me.ModelloDocumento)
        Me.GroupBox1.Controls.Add(Me.TipoDocumento)
        Me.GroupBox1.Controls.Add(Me.CodiceDocumento)
        Me.GroupBox1.Controls.Add(Me.GruppoNumerazione)
        Me.GroupBox1.Controls.Add(Me.ReportDocumento)
        Me.GroupBox1.Location = New System.Drawing.Point(565, 934)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(326, 63)
        Me.GroupBox1.TabIndex = 319
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Campi associati a combo documento selezionato"
        Me.GroupBox1.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.LabelSplitPayment)
        Me.GroupBox7.Controls.Add(Me.LabelStatoPagamento)
        Me.GroupBox7.Controls.Add(Me.LabelEsigibilitaIva)
        Me.GroupBox7.Controls.Add(Me.Label96)
        Me.GroupBox7.Controls.Add(Me.GroupBoxStatoInvioFE)
        Me.GroupBox7.Controls.Add(Me.LabelModalitaPrezzi)
        Me.GroupBox7.Controls.Add(Me.Label95)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBox7.Location = New System.Drawing.Point(1284, -8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(221, 184)
        Me.GroupBox7.TabIndex = 320
        Me.GroupBox7.TabStop = False
        '
        'LabelSplitPayment
        '
        Me.LabelSplitPayment.AutoSize = True
        Me.LabelSplitPayment.BackColor = System.Drawing.Color.White
        Me.LabelSplitPayment.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSplitPayment.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelSplitPayment.Location = New System.Drawing.Point(5, 37)
        Me.LabelSplitPayment.Name = "LabelSplitPayment"
        Me.LabelSplitPayment.Size = New System.Drawing.Size(114, NumColCarica)
        Me.LabelSplitPayment.TabIndex = 258
        Me.LabelSplitPayment.Text = """SPLIT PAYMENT""  "
        Me.LabelSplitPayment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelSplitPayment.Visible = False
        '
        'GroupBoxStatoInvioFE
        '
        Me.GroupBoxStatoInvioFE.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxStatoInvioFE.Controls.Add(Me.LabelProgressivoInvioFEInviato)
        Me.GroupBoxStatoInvioFE.Controls.Add(Me.Panel1)
        Me.GroupBoxStatoInvioFE.Controls.Add(Me.LabelProgressivoFE)
        Me.GroupBoxStatoInvioFE.Controls.Add(Me.LabelStatoFE)
        Me.GroupBoxStatoInvioFE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxStatoInvioFE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxStatoInvioFE.Location = New System.Drawing.Point(6, 83)
        Me.GroupBoxStatoInvioFE.Name = "GroupBoxStatoInvioFE"
        Me.GroupBoxStatoInvioFE.Size = New System.Drawing.Size(198, 41)
        Me.GroupBoxStatoInvioFE.TabIndex = 322
        Me.GroupBoxStatoInvioFE.TabStop = False
        '
        'LabelProgressivoInvioFEInviato
        '
        Me.LabelProgressivoInvioFEInviato.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelProgressivoInvioFEInviato.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgressivoInvioFEInviato.ForeColor = System.Drawing.Color.Black
        Me.LabelProgressivoInvioFEInviato.Location = New System.Drawing.Point(80, 9)
        Me.LabelProgressivoInvioFEInviato.Name = "LabelProgressivoInvioFEInviato"
        Me.LabelProgressivoInvioFEInviato.Size = New System.Drawing.Size(53, 16)
        Me.LabelProgressivoInvioFEInviato.TabIndex = 320
        Me.LabelProgressivoInvioFEInviato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelProgressivoInvioFEInviato.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(4, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(184, 6)
        Me.Panel1.TabIndex = 319
        '
        'LabelProgressivoFE
        '
        Me.LabelProgressivoFE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgressivoFE.ForeColor = System.Drawing.Color.Gray
        Me.LabelProgressivoFE.Location = New System.Drawing.Point(117, NumColRitenuta)
        Me.LabelProgressivoFE.Name = "LabelProgressivoFE"
        Me.LabelProgressivoFE.Size = New System.Drawing.Size(73, NumColOrdinaAFornitore)
        Me.LabelProgressivoFE.TabIndex = 203
        Me.LabelProgressivoFE.Text = "00000"
        Me.LabelProgressivoFE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelStatoFE
        '
        Me.LabelStatoFE.AutoSize = True
        Me.LabelStatoFE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatoFE.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelStatoFE.Location = New System.Drawing.Point(3, NumColEnasarco)
        Me.LabelStatoFE.Name = "LabelStatoFE"
        Me.LabelStatoFE.Size = New System.Drawing.Size(99, 16)
        Me.LabelStatoFE.TabIndex = 201
        Me.LabelStatoFE.Text = "XML Esportato"
        '
        'GroupBoxBloccaDocumento
        '
        Me.GroupBoxBloccaDocumento.Controls.Add(Me.DocumentoBloccato)
        Me.GroupBoxBloccaDocumento.Enabled = False
        Me.GroupBoxBloccaDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxBloccaDocumento.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxBloccaDocumento.Location = New System.Drawing.Point(447, 54)
        Me.GroupBoxBloccaDocumento.Name = "GroupBoxBloccaDocumento"
        Me.GroupBoxBloccaDocumento.Size = New System.Drawing.Size(45, 53)
        Me.GroupBoxBloccaDocumento.TabIndex = 321
        Me.GroupBoxBloccaDocumento.TabStop = False
        '
        'DocumentoBloccato
        '
        Me.DocumentoBloccato.Appearance = System.Windows.Forms.Appearance.Button
        Me.DocumentoBloccato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocumentoBloccato.Image = CType(resources.GetObject("DocumentoBloccato.Image"), System.Drawing.Image)
        Me.DocumentoBloccato.Location = New System.Drawing.Point(1, 8)
        Me.DocumentoBloccato.Name = "DocumentoBloccato"
        Me.DocumentoBloccato.Size = New System.Drawing.Size(43, 43)
        Me.DocumentoBloccato.TabIndex = 0
        Me.DocumentoBloccato.TabStop = False
        Me.DocumentoBloccato.UseVisualStyleBackColor = True
        '
        'TabControlVarie
        '
        Me.TabControlVarie.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlVarie.Controls.Add(Me.TabPageVarie)
        Me.TabControlVarie.Controls.Add(Me.TabPageBanca)
        Me.TabControlVarie.Controls.Add(Me.TabPageBancaCliente)
        Me.TabControlVarie.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlVarie.Location = New System.Drawing.Point(1059, 61)
        Me.TabControlVarie.Name = "TabControlVarie"
        Me.TabControlVarie.SelectedIndex = 0
        Me.TabControlVarie.Size = New System.Drawing.Size(204, 209)
        Me.TabControlVarie.TabIndex = 324
        '
        'TabPageVarie
        '
        Me.TabPageVarie.Controls.Add(Me.GroupBoxInfoDocumento)
        Me.TabPageVarie.Location = New System.Drawing.Point(4, NumColIva)
        Me.TabPageVarie.Name = "TabPageVarie"
        Me.TabPageVarie.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageVarie.Size = New System.Drawing.Size(196, 181)
        Me.TabPageVarie.TabIndex = 0
        Me.TabPageVarie.Text = " Info "
        Me.TabPageVarie.UseVisualStyleBackColor = True
        '
        'GroupBoxInfoDocumento
        '
        Me.GroupBoxInfoDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxInfoDocumento.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxInfoDocumento.Controls.Add(Me.GrigliaInfo)
        Me.GroupBoxInfoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxInfoDocumento.Location = New System.Drawing.Point(1, -4)
        Me.GroupBoxInfoDocumento.Name = "GroupBoxInfoDocumento"
        Me.GroupBoxInfoDocumento.Size = New System.Drawing.Size(192, 184)
        Me.GroupBoxInfoDocumento.TabIndex = 571
        Me.GroupBoxInfoDocumento.TabStop = False
        '
        'GrigliaInfo
        '
        Me.GrigliaInfo.AllowUserToAddRows = False
        Me.GrigliaInfo.AllowUserToDeleteRows = False
        Me.GrigliaInfo.AllowUserToResizeColumns = False
        Me.GrigliaInfo.AllowUserToResizeRows = False
        Me.GrigliaInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaInfo.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaInfo.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaInfo.ColumnHeadersHeight = NumColPulsanteGiu
        Me.GrigliaInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrigliaInfo.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaInfo.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaInfo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaInfo.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaInfo.Location = New System.Drawing.Point(2, 9)
        Me.GrigliaInfo.Name = "GrigliaInfo"
        Me.GrigliaInfo.RowHeadersVisible = False
        Me.GrigliaInfo.RowTemplate.Height = NumColEvaso
        Me.GrigliaInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaInfo.Size = New System.Drawing.Size(188, 172)
        Me.GrigliaInfo.TabIndex = NumColImponibile
        Me.GrigliaInfo.TabStop = False
        '
        'TabPageBanca
        '
        Me.TabPageBanca.Controls.Add(Me.GroupBoxBancaPropria)
        Me.TabPageBanca.Location = New System.Drawing.Point(4, NumColIva)
        Me.TabPageBanca.Name = "TabPageBanca"
        Me.TabPageBanca.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBanca.Size = New System.Drawing.Size(196, 181)
        Me.TabPageBanca.TabIndex = 1
        Me.TabPageBanca.Text = "Banca"
        Me.TabPageBanca.UseVisualStyleBackColor = True
        '
        'TabPageBancaCliente
        '
        Me.TabPageBancaCliente.Controls.Add(Me.GroupBoxBancaCliente)
        Me.TabPageBancaCliente.Location = New System.Drawing.Point(4, NumColIva)
        Me.TabPageBancaCliente.Name = "TabPageBancaCliente"
        Me.TabPageBancaCliente.Size = New System.Drawing.Size(196, 181)
        Me.TabPageBancaCliente.TabIndex = 2
        Me.TabPageBancaCliente.Text = "Banca Cliente"
        Me.TabPageBancaCliente.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox27.Controls.Add(Me.SelezionaEnasarco)
        Me.GroupBox27.Controls.Add(Me.DeselezionaEnasarco)
        Me.GroupBox27.Controls.Add(Me.FunzioniRighe)
        Me.GroupBox27.Controls.Add(Me.Label13)
        Me.GroupBox27.Controls.Add(Me.SelezionaRitenute)
        Me.GroupBox27.Controls.Add(Me.DeselezionaRitenute)
        Me.GroupBox27.Controls.Add(Me.SelezionaEvaso)
        Me.GroupBox27.Controls.Add(Me.DeselezionaEvaso)
        Me.GroupBox27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox27.Location = New System.Drawing.Point(1, 71)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(192, 185)
        Me.GroupBox27.TabIndex = 327
        Me.GroupBox27.TabStop = False
        '
        'SelezionaEnasarco
        '
        Me.SelezionaEnasarco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaEnasarco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaEnasarco.ForeColor = System.Drawing.Color.Black
        Me.SelezionaEnasarco.Image = CType(resources.GetObject("SelezionaEnasarco.Image"), System.Drawing.Image)
        Me.SelezionaEnasarco.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaEnasarco.Location = New System.Drawing.Point(1, 94)
        Me.SelezionaEnasarco.Name = "SelezionaEnasarco"
        Me.SelezionaEnasarco.Size = New System.Drawing.Size(190, NumColImponibile)
        Me.SelezionaEnasarco.TabIndex = 329
        Me.SelezionaEnasarco.TabStop = False
        Me.SelezionaEnasarco.Text = "Seleziona Enasarco"
        Me.SelezionaEnasarco.UseVisualStyleBackColor = True
        '
        'DeselezionaEnasarco
        '
        Me.DeselezionaEnasarco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeselezionaEnasarco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeselezionaEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeselezionaEnasarco.ForeColor = System.Drawing.Color.Black
        Me.DeselezionaEnasarco.Image = CType(resources.GetObject("DeselezionaEnasarco.Image"), System.Drawing.Image)
        Me.DeselezionaEnasarco.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeselezionaEnasarco.Location = New System.Drawing.Point(1, 116)
        Me.DeselezionaEnasarco.Name = "DeselezionaEnasarco"
        Me.DeselezionaEnasarco.Size = New System.Drawing.Size(190, NumColImponibile)
        Me.DeselezionaEnasarco.TabIndex = 330
        Me.DeselezionaEnasarco.TabStop = False
        Me.DeselezionaEnasarco.Text = "Deseleziona Enasarco"
        Me.DeselezionaEnasarco.UseVisualStyleBackColor = True
        '
        'FunzioniRighe
        '
        Me.FunzioniRighe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FunzioniRighe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FunzioniRighe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FunzioniRighe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FunzioniRighe.FormattingEnabled = True
        Me.FunzioniRighe.ItemHeight = NumColCarica
        Me.FunzioniRighe.Items.AddRange(New Object() {"-----------------  Funzioni Righe", "Inserisci Riga", "Aggiungi Riga", "Cancella Riga", "----------------------------------------------", "Inserisci Rivalsa INPS", "Inserisci Contributo Cassa", "Inserisci Macro", "----------------------------------------------", "Aggiungi saldo precedente"})
        Me.FunzioniRighe.Location = New System.Drawing.Point(2, NumColCodiceMagazzino)
        Me.FunzioniRighe.Name = "FunzioniRighe"
        Me.FunzioniRighe.Size = New System.Drawing.Size(188, NumColImponibile)
        Me.FunzioniRighe.TabIndex = 328
        Me.FunzioniRighe.TabStop = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Location = New System.Drawing.Point(2, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(188, 16)
        Me.Label13.TabIndex = 327
        Me.Label13.Text = "« Opzioni ..."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxMagazzino
        '
        Me.GroupBoxMagazzino.BackColor = System.Drawing.Color.White
        Me.GroupBoxMagazzino.Controls.Add(Me.LabelMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.VisualizzaMagazziniInRighe)
        Me.GroupBoxMagazzino.Controls.Add(Me.Magazzino)
        Me.GroupBoxMagazzino.Font = New System.Drawing.Font("Arial", 3.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMagazzino.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxMagazzino.Location = New System.Drawing.Point(1, 0)
        Me.GroupBoxMagazzino.Name = "GroupBoxMagazzino"
        Me.GroupBoxMagazzino.Size = New System.Drawing.Size(192, 51)
        Me.GroupBoxMagazzino.TabIndex = 328
        Me.GroupBoxMagazzino.TabStop = False
        '
        'LabelMagazzino
        '
        Me.LabelMagazzino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMagazzino.BackColor = System.Drawing.Color.DarkGray
        Me.LabelMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMagazzino.ForeColor = System.Drawing.Color.White
        Me.LabelMagazzino.Location = New System.Drawing.Point(2, 5)
        Me.LabelMagazzino.Name = "LabelMagazzino"
        Me.LabelMagazzino.Size = New System.Drawing.Size(188, NumColEvaso)
        Me.LabelMagazzino.TabIndex = 202
        Me.LabelMagazzino.Text = "Magazzino"
        Me.LabelMagazzino.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Magazzino
        '
        Me.Magazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Magazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Magazzino.Enabled = False
        Me.Magazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Magazzino.FormattingEnabled = True
        Me.Magazzino.ItemHeight = NumColCarica
        Me.Magazzino.Location = New System.Drawing.Point(2, NumColIvato)
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.Size = New System.Drawing.Size(164, NumColImponibile)
        Me.Magazzino.TabIndex = 0
        Me.Magazzino.TabStop = False
        '
        'CodiceMagazzino
        '
        Me.CodiceMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino.FormattingEnabled = True
        Me.CodiceMagazzino.Location = New System.Drawing.Point(105, NumColImponibile)
        Me.CodiceMagazzino.Name = "CodiceMagazzino"
        Me.CodiceMagazzino.Size = New System.Drawing.Size(64, NumColImponibile)
        Me.CodiceMagazzino.TabIndex = 1
        Me.CodiceMagazzino.TabStop = False
        '
        'GroupBox28
        '
        Me.GroupBox28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox28.Controls.Add(Me.LabelListinoInUso)
        Me.GroupBox28.Controls.Add(Me.AggiornaPrezziArticoli)
        Me.GroupBox28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(1, 81)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(192, 58)
        Me.GroupBox28.TabIndex = 329
        Me.GroupBox28.TabStop = False
        '
        'LabelListinoInUso
        '
        Me.LabelListinoInUso.AutoSize = True
        Me.LabelListinoInUso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoInUso.LinkColor = System.Drawing.Color.MediumBlue
        Me.LabelListinoInUso.Location = New System.Drawing.Point(4, NumColArticolo)
        Me.LabelListinoInUso.Name = "LabelListinoInUso"
        Me.LabelListinoInUso.Size = New System.Drawing.Size(137, NumColCarica)
        Me.LabelListinoInUso.TabIndex = 330
        Me.LabelListinoInUso.TabStop = True
        Me.LabelListinoInUso.Text = "Listino in uso: Vendita 1"
        Me.LabelListinoInUso.VisitedLinkColor = System.Drawing.Color.MediumBlue
        '
        'ComboPrezziIvaInclusa
        '
        Me.ComboPrezziIvaInclusa.BackColor = System.Drawing.SystemColors.Window
        Me.ComboPrezziIvaInclusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboPrezziIvaInclusa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPrezziIvaInclusa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboPrezziIvaInclusa.FormattingEnabled = True
        Me.ComboPrezziIvaInclusa.Items.AddRange(New Object() {"Imponibile €", "Iva Inclusa €"})
        Me.ComboPrezziIvaInclusa.Location = New System.Drawing.Point(572, 273)
        Me.ComboPrezziIvaInclusa.Name = "ComboPrezziIvaInclusa"
        Me.ComboPrezziIvaInclusa.Size = New System.Drawing.Size(91, NumColImponibile)
        Me.ComboPrezziIvaInclusa.TabIndex = 330
        Me.ComboPrezziIvaInclusa.TabStop = False
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.Label27)
        Me.GroupBox33.Controls.Add(Me.VisualizzaSeriali)
        Me.GroupBox33.Controls.Add(Me.VisualizzaLotti)
        Me.GroupBox33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox33.Location = New System.Drawing.Point(1, -4)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(192, 80)
        Me.GroupBox33.TabIndex = 331
        Me.GroupBox33.TabStop = False
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Gray
        Me.Label27.Location = New System.Drawing.Point(2, 9)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(188, 16)
        Me.Label27.TabIndex = 328
        Me.Label27.Text = "« Visualizza"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(1059, 272)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(204, 300)
        Me.TabControl1.TabIndex = 332
        Me.TabControl1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox33)
        Me.TabPage2.Controls.Add(Me.GroupBox27)
        Me.TabPage2.Location = New System.Drawing.Point(4, NumColIva)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(196, 272)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "«        Strumenti Righe        "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.PanelFatturato)
        Me.TabPage1.Controls.Add(Me.ApriMagazzino)
        Me.TabPage1.Controls.Add(Me.GroupBoxMagazzino)
        Me.TabPage1.Controls.Add(Me.CodiceMagazzino)
        Me.TabPage1.Controls.Add(Me.GroupBox28)
        Me.TabPage1.Controls.Add(Me.GroupBox34)
        Me.TabPage1.Controls.Add(Me.GroupBox42)
        Me.TabPage1.Location = New System.Drawing.Point(4, NumColIva)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(196, 272)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "    -     "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'PanelFatturato
        '
        Me.PanelFatturato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelFatturato.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelFatturato.Controls.Add(Me.Fatturato)
        Me.PanelFatturato.Location = New System.Drawing.Point(0, 246)
        Me.PanelFatturato.Name = "PanelFatturato"
        Me.PanelFatturato.Size = New System.Drawing.Size(194, NumColIvato)
        Me.PanelFatturato.TabIndex = 332
        '
        'GroupBox34
        '
        Me.GroupBox34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox34.Controls.Add(Me.VisualizzaDatiAccompagnatori)
        Me.GroupBox34.Controls.Add(Me.VisualizzaNote)
        Me.GroupBox34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox34.Location = New System.Drawing.Point(1, 134)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(192, 63)
        Me.GroupBox34.TabIndex = 330
        Me.GroupBox34.TabStop = False
        '
        'VisualizzaDatiAccompagnatori
        '
        Me.VisualizzaDatiAccompagnatori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaDatiAccompagnatori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaDatiAccompagnatori.ForeColor = System.Drawing.Color.Black
        Me.VisualizzaDatiAccompagnatori.Location = New System.Drawing.Point(1, 34)
        Me.VisualizzaDatiAccompagnatori.Name = "VisualizzaDatiAccompagnatori"
        Me.VisualizzaDatiAccompagnatori.Size = New System.Drawing.Size(190, NumColNumeroLotto)
        Me.VisualizzaDatiAccompagnatori.TabIndex = 332
        Me.VisualizzaDatiAccompagnatori.TabStop = False
        Me.VisualizzaDatiAccompagnatori.Text = "««              Dati Accompagnatori"
        Me.VisualizzaDatiAccompagnatori.UseVisualStyleBackColor = True
        '
        'VisualizzaNote
        '
        Me.VisualizzaNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaNote.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaNote.ForeColor = System.Drawing.Color.Black
        Me.VisualizzaNote.Location = New System.Drawing.Point(1, 8)
        Me.VisualizzaNote.Name = "VisualizzaNote"
        Me.VisualizzaNote.Size = New System.Drawing.Size(190, NumColNumeroLotto)
        Me.VisualizzaNote.TabIndex = 331
        Me.VisualizzaNote.TabStop = False
        Me.VisualizzaNote.Text = "««                                           Note"
        Me.VisualizzaNote.UseVisualStyleBackColor = True
        '
        'GroupBox42
        '
        Me.GroupBox42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox42.Controls.Add(Me.Label7)
        Me.GroupBox42.Controls.Add(Me.ApriRiferimenti)
        Me.GroupBox42.Controls.Add(Me.ComboRiferimentoDocumento)
        Me.GroupBox42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox42.Location = New System.Drawing.Point(1, 193)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(192, 52)
        Me.GroupBox42.TabIndex = 331
        Me.GroupBox42.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(2, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(188, 16)
        Me.Label7.TabIndex = 320
        Me.Label7.Text = "Riferimento"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ApriRiferimenti
        '
        Me.ApriRiferimenti.Appearance = System.Windows.Forms.Appearance.Button
        Me.ApriRiferimenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriRiferimenti.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriRiferimenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ApriRiferimenti.Location = New System.Drawing.Point(166, NumColIvato)
        Me.ApriRiferimenti.Name = "ApriRiferimenti"
        Me.ApriRiferimenti.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.ApriRiferimenti.TabIndex = 203
        Me.ApriRiferimenti.TabStop = False
        Me.ApriRiferimenti.Text = "«"
        Me.ApriRiferimenti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ApriRiferimenti.UseVisualStyleBackColor = True
        '
        'ComboRiferimentoDocumento
        '
        Me.ComboRiferimentoDocumento.BackColor = System.Drawing.Color.White
        Me.ComboRiferimentoDocumento.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboRiferimentoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboRiferimentoDocumento.FormattingEnabled = True
        Me.ComboRiferimentoDocumento.ItemHeight = NumColCarica
        Me.ComboRiferimentoDocumento.Location = New System.Drawing.Point(2, NumColCodiceMagazzino)
        Me.ComboRiferimentoDocumento.Name = "ComboRiferimentoDocumento"
        Me.ComboRiferimentoDocumento.Size = New System.Drawing.Size(164, NumColImponibile)
        Me.ComboRiferimentoDocumento.TabIndex = 202
        Me.ComboRiferimentoDocumento.TabStop = False
        '
        'GroupBoxDatiAccompagnatori
        '
        Me.GroupBoxDatiAccompagnatori.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBoxDatiAccompagnatori.Controls.Add(Me.GroupBox9)
        Me.GroupBoxDatiAccompagnatori.Controls.Add(Me.GroupBox6)
        Me.GroupBoxDatiAccompagnatori.Controls.Add(Me.GroupBox3)
        Me.GroupBoxDatiAccompagnatori.Controls.Add(Me.Label31)
        Me.GroupBoxDatiAccompagnatori.Location = New System.Drawing.Point(1610, 388)
        Me.GroupBoxDatiAccompagnatori.Name = "GroupBoxDatiAccompagnatori"
        Me.GroupBoxDatiAccompagnatori.Size = New System.Drawing.Size(1053, 313)
        Me.GroupBoxDatiAccompagnatori.TabIndex = 333
        Me.GroupBoxDatiAccompagnatori.TabStop = False
        Me.GroupBoxDatiAccompagnatori.Visible = False
        '
        'Label31
        '
        Me.Label31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Location = New System.Drawing.Point(3, 10)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(1047, 16)
        Me.Label31.TabIndex = 328
        Me.Label31.Text = "Dati Accompagnatori"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxNoteDocumento
        '
        Me.GroupBoxNoteDocumento.BackColor = System.Drawing.Color.White
        Me.GroupBoxNoteDocumento.Controls.Add(Me.NoteDocumento)
        Me.GroupBoxNoteDocumento.Controls.Add(Me.Label67)
        Me.GroupBoxNoteDocumento.Location = New System.Drawing.Point(1357, 82)
        Me.GroupBoxNoteDocumento.Name = "GroupBoxNoteDocumento"
        Me.GroupBoxNoteDocumento.Size = New System.Drawing.Size(1050, 283)
        Me.GroupBoxNoteDocumento.TabIndex = 334
        Me.GroupBoxNoteDocumento.TabStop = False
        Me.GroupBoxNoteDocumento.Visible = False
        '
        'Label67
        '
        Me.Label67.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Gray
        Me.Label67.Location = New System.Drawing.Point(2, 8)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(1046, 16)
        Me.Label67.TabIndex = 328
        Me.Label67.Text = "Note Documento ..."
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.InfoArticoloNonDisponibile)
        Me.GroupBox8.Controls.Add(Me.InfoRighe)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox8.Location = New System.Drawing.Point(4, 547)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(1051, NumColIvato)
        Me.GroupBox8.TabIndex = 335
        Me.GroupBox8.TabStop = False
        '
        'GroupBox35
        '
        Me.GroupBox35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox35.Controls.Add(Me.AbilitaRitenuta)
        Me.GroupBox35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox35.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox35.Location = New System.Drawing.Point(333, 568)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(230, 35)
        Me.GroupBox35.TabIndex = 336
        Me.GroupBox35.TabStop = False
        '
        'GroupBox36
        '
        Me.GroupBox36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox36.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox36.Location = New System.Drawing.Point(801, 568)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(1, 114)
        Me.GroupBox36.TabIndex = 337
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Visible = False
        '
        'LinkLabelChiudiAnteprimaDocumento
        '
        Me.LinkLabelChiudiAnteprimaDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabelChiudiAnteprimaDocumento.AutoSize = True
        Me.LinkLabelChiudiAnteprimaDocumento.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.LinkLabelChiudiAnteprimaDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelChiudiAnteprimaDocumento.Location = New System.Drawing.Point(936, 276)
    End Sub

End Class
