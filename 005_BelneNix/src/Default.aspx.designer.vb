Option Strict On
Option Explicit On


Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_PrimoAvvio))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'GestioneInterventi
        '
        Me.GestioneInterventi.Name = "GestioneInterventi"
        Me.GestioneInterventi.Size = New System.Drawing.Size(75, 62)
        Me.GestioneInterventi.Text = "Interventi"
        Me.GestioneInterventi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.GestioneInterventi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SchedaInterventoToolStripMenuItem
        '
        Me.SchedaInterventoToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchedaInterventoToolStripMenuItem.Name = "SchedaInterventoToolStripMenuItem"
        Me.SchedaInterventoToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.SchedaInterventoToolStripMenuItem.Text = "Scheda Intervento"
        '
        'ProgrammazioneInterventiToolStripMenuItem
        '
        Me.ProgrammazioneInterventiToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgrammazioneInterventiToolStripMenuItem.Name = "ProgrammazioneInterventiToolStripMenuItem"
        Me.ProgrammazioneInterventiToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ProgrammazioneInterventiToolStripMenuItem.Text = "Interventi Programmati"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(195, 6)
        '
        'SchedaRiparazioneToolStripMenuItem
        '
        Me.SchedaRiparazioneToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SchedaRiparazioneToolStripMenuItem.Name = "SchedaRiparazioneToolStripMenuItem"
        Me.SchedaRiparazioneToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.SchedaRiparazioneToolStripMenuItem.Text = "Scheda Riparazione"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(195, 6)
        '
        'StoricoToolStripMenuItem
        '
        Me.StoricoToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StoricoToolStripMenuItem.Name = "StoricoToolStripMenuItem"
        Me.StoricoToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.StoricoToolStripMenuItem.Text = "Storico"
        '
        'Strumenti
        '
        Me.Strumenti.AutoSize = False
        Me.Strumenti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RiBa, Me.RegistroLiquidazioneIva, Me.StampaSituazioneCompletaPagamentiDocumenti, Me.ProvvigioniAgenti, Me.RitenuteDAcconto, Me.Enasarco, Me.ElencoClientiFornitori, Me.ConsultaCommesse, Me.SollecitiPagamenti, Me.EstrattoContoClientiFornitori, Me.ToolStripMenuItem2, Me.RaggruppamentoDocumenti, Me.StampaMultiplaDocumenti, Me.StampaEtichette, Me.ToolStripMenuItem4, Me.ElencoAllegati, Me.DuplicazioneDocumentiToolStripMenuItem, Me.LucidatriceLPL80108ToolStripMenuItem, Me.LucidatriceLPL80108StoricoToolStripMenuItem, Me.StatisticheVelraRex})
        Me.Strumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Strumenti.ForeColor = System.Drawing.Color.Black
        Me.Strumenti.Image = CType(resources.GetObject("Strumenti.Image"), System.Drawing.Image)
        Me.Strumenti.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Strumenti.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Strumenti.Name = "Strumenti"
        Me.Strumenti.Size = New System.Drawing.Size(75, 62)
        Me.Strumenti.Text = "Strumenti"
        Me.Strumenti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Strumenti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'RiBa
        '
        Me.RiBa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiBa.Name = "RiBa"
        Me.RiBa.Size = New System.Drawing.Size(306, 22)
        Me.RiBa.Text = "Ri.Ba."
        '
        'RegistroLiquidazioneIva
        '
        Me.RegistroLiquidazioneIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegistroLiquidazioneIva.Name = "RegistroLiquidazioneIva"
        Me.RegistroLiquidazioneIva.Size = New System.Drawing.Size(306, 22)
        Me.RegistroLiquidazioneIva.Text = "Registro / Liquidazione Iva"
        '
        'StampaSituazioneCompletaPagamentiDocumenti
        '
        Me.StampaSituazioneCompletaPagamentiDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaSituazioneCompletaPagamentiDocumenti.Name = "StampaSituazioneCompletaPagamentiDocumenti"
        Me.StampaSituazioneCompletaPagamentiDocumenti.Size = New System.Drawing.Size(306, 22)
        Me.StampaSituazioneCompletaPagamentiDocumenti.Text = "Situazione pagamenti documenti"
        '
        'ProvvigioniAgenti
        '
        Me.ProvvigioniAgenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvvigioniAgenti.Name = "ProvvigioniAgenti"
        Me.ProvvigioniAgenti.Size = New System.Drawing.Size(306, 22)
        Me.ProvvigioniAgenti.Text = "Provvigioni Agenti"
        '
        'RitenuteDAcconto
        '
        Me.RitenuteDAcconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RitenuteDAcconto.Name = "RitenuteDAcconto"
        Me.RitenuteDAcconto.Size = New System.Drawing.Size(306, 22)
        Me.RitenuteDAcconto.Text = "Ritenute d'Acconto"
        '
        'Enasarco
        '
        Me.Enasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Enasarco.Name = "Enasarco"
        Me.Enasarco.Size = New System.Drawing.Size(306, 22)
        Me.Enasarco.Text = "Enasarco"
        '
        'ElencoClientiFornitori
        '
        Me.ElencoClientiFornitori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElencoClientiFornitori.Name = "ElencoClientiFornitori"
        Me.ElencoClientiFornitori.Size = New System.Drawing.Size(306, 22)
        Me.ElencoClientiFornitori.Text = "Elenco Clienti / Fornitori"
        '
        'ConsultaCommesse
        '
        Me.ConsultaCommesse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConsultaCommesse.Name = "ConsultaCommesse"
        Me.ConsultaCommesse.Size = New System.Drawing.Size(306, 22)
        Me.ConsultaCommesse.Text = "Consultazione Commesse"
        '
        'SollecitiPagamenti
        '
        Me.SollecitiPagamenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SollecitiPagamenti.Name = "SollecitiPagamenti"
        Me.SollecitiPagamenti.Size = New System.Drawing.Size(306, 22)
        Me.SollecitiPagamenti.Text = "Solleciti Pagamenti"
        '
        'EstrattoContoClientiFornitori
        '
        Me.EstrattoContoClientiFornitori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EstrattoContoClientiFornitori.Name = "EstrattoContoClientiFornitori"
        Me.EstrattoContoClientiFornitori.Size = New System.Drawing.Size(306, 22)
        Me.EstrattoContoClientiFornitori.Text = "Estratto Conto Clienti / Fornitori"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(303, 6)
        '
        'RaggruppamentoDocumenti
        '
        Me.RaggruppamentoDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaggruppamentoDocumenti.Name = "RaggruppamentoDocumenti"
        Me.RaggruppamentoDocumenti.Size = New System.Drawing.Size(306, 22)
        Me.RaggruppamentoDocumenti.Text = "Raggruppamento Documenti / Interventi"
        '
        'StampaMultiplaDocumenti
        '
        Me.StampaMultiplaDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaMultiplaDocumenti.Name = "StampaMultiplaDocumenti"
        Me.StampaMultiplaDocumenti.Size = New System.Drawing.Size(306, 22)
        Me.StampaMultiplaDocumenti.Text = "Stampa / Esportazione Multipla Documenti"
        '
        'StampaEtichette
        '
        Me.StampaEtichette.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaEtichette.Name = "StampaEtichette"
        Me.StampaEtichette.Size = New System.Drawing.Size(306, 22)
        Me.StampaEtichette.Text = "Stampa Etichette"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(303, 6)
        Me.ToolStripMenuItem4.Visible = False
        '
        'ElencoAllegati
        '
        Me.ElencoAllegati.Name = "ElencoAllegati"
        Me.ElencoAllegati.Size = New System.Drawing.Size(306, 22)
        Me.ElencoAllegati.Text = "Elenco Allegati"
        '
        'DuplicazioneDocumentiToolStripMenuItem
        '
        Me.DuplicazioneDocumentiToolStripMenuItem.Name = "DuplicazioneDocumentiToolStripMenuItem"
        Me.DuplicazioneDocumentiToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.DuplicazioneDocumentiToolStripMenuItem.Text = "Duplicazione Documenti"
        Me.DuplicazioneDocumentiToolStripMenuItem.Visible = False
        '
        'LucidatriceLPL80108ToolStripMenuItem
        '
        Me.LucidatriceLPL80108ToolStripMenuItem.Name = "LucidatriceLPL80108ToolStripMenuItem"
        Me.LucidatriceLPL80108ToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.LucidatriceLPL80108ToolStripMenuItem.Text = "Lucidatrice LPL 80/108"
        Me.LucidatriceLPL80108ToolStripMenuItem.Visible = False
        '
        'LucidatriceLPL80108StoricoToolStripMenuItem
        '
        Me.LucidatriceLPL80108StoricoToolStripMenuItem.Name = "LucidatriceLPL80108StoricoToolStripMenuItem"
        Me.LucidatriceLPL80108StoricoToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.LucidatriceLPL80108StoricoToolStripMenuItem.Text = "Lucidatrice LPL 80/108 - Storico"
        Me.LucidatriceLPL80108StoricoToolStripMenuItem.Visible = False
        '
        'StatisticheVelraRex
        '
        Me.StatisticheVelraRex.Name = "StatisticheVelraRex"
        Me.StatisticheVelraRex.Size = New System.Drawing.Size(306, 22)
        Me.StatisticheVelraRex.Text = "Statistiche VelraRex"
        Me.StatisticheVelraRex.Visible = False
        '
        'AcquistaLicenza
        '
        Me.AcquistaLicenza.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.AcquistaLicenza.AutoSize = False
        Me.AcquistaLicenza.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.AcquistaLicenza.ForeColor = System.Drawing.Color.Black
        Me.AcquistaLicenza.Image = CType(resources.GetObject("AcquistaLicenza.Image"), System.Drawing.Image)
        Me.AcquistaLicenza.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AcquistaLicenza.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AcquistaLicenza.Name = "AcquistaLicenza"
        Me.AcquistaLicenza.Size = New System.Drawing.Size(75, 62)
        Me.AcquistaLicenza.Text = "Acquista"
        Me.AcquistaLicenza.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AcquistaLicenza.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.AcquistaLicenza.Visible = False
        '
        'GroupBoxMenu
        '
        Me.GroupBoxMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxMenu.Controls.Add(Me.GroupBox1)
        Me.GroupBoxMenu.Controls.Add(Me.LinkLabelRinnovaLicenza)
        Me.GroupBoxMenu.Controls.Add(Me.LogoNoCloud)
        Me.GroupBoxMenu.Controls.Add(Me.LogoCloud)
        Me.GroupBoxMenu.Controls.Add(Me.GrigliaInfoSoftware)
        Me.GroupBoxMenu.Controls.Add(Me.GroupBoxMagazzino)
        Me.GroupBoxMenu.Controls.Add(Me.Label19)
        Me.GroupBoxMenu.Controls.Add(Me.Panel1)
        Me.GroupBoxMenu.Controls.Add(Me.LogoSoftware)
        Me.GroupBoxMenu.Controls.Add(Me.Label2)
        Me.GroupBoxMenu.Controls.Add(Me.Menu2)
        Me.GroupBoxMenu.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMenu.Location = New System.Drawing.Point(3, 72)
        Me.GroupBoxMenu.Name = "GroupBoxMenu"
        Me.GroupBoxMenu.Size = New System.Drawing.Size(253, 612)
        Me.GroupBoxMenu.TabIndex = 272
        Me.GroupBoxMenu.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.LabelAggiornamentiConfigurazioni)
        Me.GroupBox1.Controls.Add(Me.LabelAggiornamentiAnagrafiche)
        Me.GroupBox1.Controls.Add(Me.LabelAggiornamentiArticoli)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(77, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(154, 68)
        Me.GroupBox1.TabIndex = 306
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'LabelAggiornamentiConfigurazioni
        '
        Me.LabelAggiornamentiConfigurazioni.AutoSize = True
        Me.LabelAggiornamentiConfigurazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAggiornamentiConfigurazioni.Location = New System.Drawing.Point(134, 10)
        Me.LabelAggiornamentiConfigurazioni.Name = "LabelAggiornamentiConfigurazioni"
        Me.LabelAggiornamentiConfigurazioni.Size = New System.Drawing.Size(14, 15)
        Me.LabelAggiornamentiConfigurazioni.TabIndex = 5
        Me.LabelAggiornamentiConfigurazioni.Text = "0"
        '
        'LabelAggiornamentiAnagrafiche
        '
        Me.LabelAggiornamentiAnagrafiche.AutoSize = True
        Me.LabelAggiornamentiAnagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAggiornamentiAnagrafiche.Location = New System.Drawing.Point(134, 47)
        Me.LabelAggiornamentiAnagrafiche.Name = "LabelAggiornamentiAnagrafiche"
        Me.LabelAggiornamentiAnagrafiche.Size = New System.Drawing.Size(14, 15)
        Me.LabelAggiornamentiAnagrafiche.TabIndex = 4
        Me.LabelAggiornamentiAnagrafiche.Text = "0"
        '
        'LabelAggiornamentiArticoli
        '
        Me.LabelAggiornamentiArticoli.AutoSize = True
        Me.LabelAggiornamentiArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAggiornamentiArticoli.Location = New System.Drawing.Point(134, 28)
        Me.LabelAggiornamentiArticoli.Name = "LabelAggiornamentiArticoli"
        Me.LabelAggiornamentiArticoli.Size = New System.Drawing.Size(14, 15)
        Me.LabelAggiornamentiArticoli.TabIndex = 3
        Me.LabelAggiornamentiArticoli.Text = "0"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Agg. Anagrafiche:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 15)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Agg. Articoli:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Agg. Configurazioni:"
        '
        'LinkLabelRinnovaLicenza
        '
        Me.LinkLabelRinnovaLicenza.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabelRinnovaLicenza.AutoSize = True
        Me.LinkLabelRinnovaLicenza.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.LinkLabelRinnovaLicenza.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelRinnovaLicenza.Location = New System.Drawing.Point(136, 91)
        Me.LinkLabelRinnovaLicenza.Name = "LinkLabelRinnovaLicenza"
        Me.LinkLabelRinnovaLicenza.Size = New System.Drawing.Size(107, 15)
        Me.LinkLabelRinnovaLicenza.TabIndex = 339
        Me.LinkLabelRinnovaLicenza.TabStop = True
        Me.LinkLabelRinnovaLicenza.Text = "« Rinnova Licenza"
        Me.LinkLabelRinnovaLicenza.Visible = False
        Me.LinkLabelRinnovaLicenza.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'LogoNoCloud
        '
        Me.LogoNoCloud.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LogoNoCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoNoCloud.Image = CType(resources.GetObject("LogoNoCloud.Image"), System.Drawing.Image)
        Me.LogoNoCloud.Location = New System.Drawing.Point(-32, 563)
        Me.LogoNoCloud.Name = "LogoNoCloud"
        Me.LogoNoCloud.Size = New System.Drawing.Size(157, 30)
        Me.LogoNoCloud.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoNoCloud.TabIndex = 289
        Me.LogoNoCloud.TabStop = False
        Me.LogoNoCloud.Visible = False
        '
        'LogoCloud
        '
        Me.LogoCloud.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LogoCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoCloud.Image = CType(resources.GetObject("LogoCloud.Image"), System.Drawing.Image)
        Me.LogoCloud.Location = New System.Drawing.Point(7, 556)
        Me.LogoCloud.Name = "LogoCloud"
        Me.LogoCloud.Size = New System.Drawing.Size(137, 35)
        Me.LogoCloud.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoCloud.TabIndex = 288
        Me.LogoCloud.TabStop = False
        Me.LogoCloud.Visible = False
        '
        'GrigliaInfoSoftware
        '
        Me.GrigliaInfoSoftware.AllowUserToAddRows = False
        Me.GrigliaInfoSoftware.AllowUserToDeleteRows = False
        Me.GrigliaInfoSoftware.AllowUserToResizeColumns = False
        Me.GrigliaInfoSoftware.AllowUserToResizeRows = False
        Me.GrigliaInfoSoftware.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GrigliaInfoSoftware.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaInfoSoftware.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaInfoSoftware.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaInfoSoftware.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaInfoSoftware.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaInfoSoftware.GridColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GrigliaInfoSoftware.Location = New System.Drawing.Point(5, 32)
        Me.GrigliaInfoSoftware.Name = "GrigliaInfoSoftware"
        Me.GrigliaInfoSoftware.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
        Me.GrigliaInfoSoftware.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaInfoSoftware.RowTemplate.Height = 19
        Me.GrigliaInfoSoftware.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrigliaInfoSoftware.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaInfoSoftware.Size = New System.Drawing.Size(241, 77)
        Me.GrigliaInfoSoftware.TabIndex = 287
        Me.GrigliaInfoSoftware.TabStop = False
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label19.BackColor = System.Drawing.Color.Gainsboro
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(4, 603)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(244, 5)
        Me.Label19.TabIndex = 275
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Location = New System.Drawing.Point(7, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(236, 2)
        Me.Panel1.TabIndex = 256
        '
        'LogoSoftware
        '
        Me.LogoSoftware.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LogoSoftware.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoSoftware.Image = CType(resources.GetObject("LogoSoftware.Image"), System.Drawing.Image)
        Me.LogoSoftware.Location = New System.Drawing.Point(105, 561)
        Me.LogoSoftware.Name = "LogoSoftware"
        Me.LogoSoftware.Size = New System.Drawing.Size(137, 35)
        Me.LogoSoftware.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.LogoSoftware.TabIndex = 212
        Me.LogoSoftware.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGray
        Me.Label2.Location = New System.Drawing.Point(3, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 15)
        Me.Label2.TabIndex = 255
        Me.Label2.Text = "Info software"
        '
        'Menu2
        '
        Me.Menu2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Menu2.Controls.Add(Me.GroupBoxNotificheFE)
        Me.Menu2.Location = New System.Drawing.Point(4, 168)
        Me.Menu2.Name = "Menu2"
        Me.Menu2.Size = New System.Drawing.Size(245, 387)
        Me.Menu2.TabIndex = 274
        '
        'GroupBoxNotificheFE
        '
        Me.GroupBoxNotificheFE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxNotificheFE.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxNotificheFE.Controls.Add(Me.GrigliaNotificheFE)
        Me.GroupBoxNotificheFE.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxNotificheFE.Location = New System.Drawing.Point(0, 20)
        Me.GroupBoxNotificheFE.Name = "GroupBoxNotificheFE"
        Me.GroupBoxNotificheFE.Size = New System.Drawing.Size(245, 144)
        Me.GroupBoxNotificheFE.TabIndex = 278
        Me.GroupBoxNotificheFE.TabStop = False
        Me.GroupBoxNotificheFE.Visible = False
        '
        'GrigliaNotificheFE
        '
        Me.GrigliaNotificheFE.AllowUserToAddRows = False
        Me.GrigliaNotificheFE.AllowUserToDeleteRows = False
        Me.GrigliaNotificheFE.AllowUserToResizeRows = False
        Me.GrigliaNotificheFE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaNotificheFE.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GrigliaNotificheFE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaNotificheFE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaNotificheFE.ColumnHeadersVisible = False
        Me.GrigliaNotificheFE.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaNotificheFE.GridColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GrigliaNotificheFE.Location = New System.Drawing.Point(4, 11)
        Me.GrigliaNotificheFE.Name = "GrigliaNotificheFE"
        Me.GrigliaNotificheFE.RowHeadersVisible = False
        Me.GrigliaNotificheFE.RowTemplate.Height = 18
        Me.GrigliaNotificheFE.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GrigliaNotificheFE.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaNotificheFE.Size = New System.Drawing.Size(237, 129)
        Me.GrigliaNotificheFE.TabIndex = 309
        Me.GrigliaNotificheFE.TabStop = False
        '
        'GroupBoxAmbienteTESTFE
        '
        Me.GroupBoxAmbienteTESTFE.Controls.Add(Me.PictureBox5)
        Me.GroupBoxAmbienteTESTFE.Controls.Add(Me.PictureBox2)
        Me.GroupBoxAmbienteTESTFE.Controls.Add(Me.Label6)
        Me.GroupBoxAmbienteTESTFE.Location = New System.Drawing.Point(828, -3)
        Me.GroupBoxAmbienteTESTFE.Name = "GroupBoxAmbienteTESTFE"
        Me.GroupBoxAmbienteTESTFE.Size = New System.Drawing.Size(245, 67)
        Me.GroupBoxAmbienteTESTFE.TabIndex = 290
        Me.GroupBoxAmbienteTESTFE.TabStop = False
        Me.GroupBoxAmbienteTESTFE.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(206, 24)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(25, 23)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 289
        Me.PictureBox5.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(10, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(25, 23)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 288
        Me.PictureBox2.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(44, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(159, 44)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Ambiente TEST " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ATTIVO"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxSezioni
        '
        Me.GroupBoxSezioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxSezioni.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBoxSezioni.Controls.Add(Me.PictureBox13)
        Me.GroupBoxSezioni.Controls.Add(Me.PictureBox12)
        Me.GroupBoxSezioni.Controls.Add(Me.PictureBox11)
        Me.GroupBoxSezioni.Controls.Add(Me.ImmagineVuota)
        Me.GroupBoxSezioni.Controls.Add(Me.ImmagineSezionePredefinita)
        Me.GroupBoxSezioni.Controls.Add(Me.GrigliaSezioni)
        Me.GroupBoxSezioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSezioni.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxSezioni.Location = New System.Drawing.Point(1415, 15)
        Me.GroupBoxSezioni.Name = "GroupBoxSezioni"
        Me.GroupBoxSezioni.Size = New System.Drawing.Size(245, 172)
        Me.GroupBoxSezioni.TabIndex = 287
        Me.GroupBoxSezioni.TabStop = False
        Me.GroupBoxSezioni.Visible = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(130, 33)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(26, 23)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 292
        Me.PictureBox13.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(210, 11)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(31, 23)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 291
        Me.PictureBox12.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(130, 11)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(51, 23)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 290
        Me.PictureBox11.TabStop = False
        '
        'ImmagineVuota
        '
        Me.ImmagineVuota.Image = CType(resources.GetObject("ImmagineVuota.Image"), System.Drawing.Image)
        Me.ImmagineVuota.Location = New System.Drawing.Point(136, 132)
        Me.ImmagineVuota.Name = "ImmagineVuota"
        Me.ImmagineVuota.Size = New System.Drawing.Size(20, 20)
        Me.ImmagineVuota.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineVuota.TabIndex = 288
        Me.ImmagineVuota.TabStop = False
        Me.ImmagineVuota.Visible = False
        '
        'ImmagineSezionePredefinita
        '
        Me.ImmagineSezionePredefinita.Image = CType(resources.GetObject("ImmagineSezionePredefinita.Image"), System.Drawing.Image)
        Me.ImmagineSezionePredefinita.Location = New System.Drawing.Point(61, 117)
        Me.ImmagineSezionePredefinita.Name = "ImmagineSezionePredefinita"
        Me.ImmagineSezionePredefinita.Size = New System.Drawing.Size(15, 15)
        Me.ImmagineSezionePredefinita.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineSezionePredefinita.TabIndex = 287
        Me.ImmagineSezionePredefinita.TabStop = False
        Me.ImmagineSezionePredefinita.Visible = False
        '
        'GrigliaSezioni
        '
        Me.GrigliaSezioni.AllowUserToAddRows = False
        Me.GrigliaSezioni.AllowUserToDeleteRows = False
        Me.GrigliaSezioni.AllowUserToResizeColumns = False
        Me.GrigliaSezioni.AllowUserToResizeRows = False
        Me.GrigliaSezioni.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaSezioni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaSezioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaSezioni.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaSezioni.DefaultCellStyle = DataGridViewCellStyle3
        Me.GrigliaSezioni.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaSezioni.Location = New System.Drawing.Point(4, 11)
        Me.GrigliaSezioni.Name = "GrigliaSezioni"
        Me.GrigliaSezioni.RowHeadersVisible = False
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.GrigliaSezioni.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GrigliaSezioni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrigliaSezioni.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaSezioni.Size = New System.Drawing.Size(237, 155)
        Me.GrigliaSezioni.TabIndex = 286
        Me.GrigliaSezioni.TabStop = False
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 66)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1389, 6)
        Me.ProgressBarMenu.TabIndex = 301
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'TimerNotificheFE
        '
        Me.TimerNotificheFE.Interval = 1000
        '
        'TimerFE
        '
        Me.TimerFE.Interval = 4000
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.ImmaginePredefinito)
        Me.GroupBox4.Controls.Add(Me.GrigliaOrdiniNSOTemp)
        Me.GroupBox4.Controls.Add(Me.NotificheNSO)
        Me.GroupBox4.Controls.Add(Me.ImmagineCalendarioConInterventi)
        Me.GroupBox4.Controls.Add(Me.ImmagineCalendarioSenzaInterventi)
        Me.GroupBox4.Controls.Add(Me.ImmagineOrdinamentoDocumenti)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(1410, 206)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(273, 247)
        Me.GroupBox4.TabIndex = 305
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Visible = False
        '
        'PanelAppuntamentoIntervento
        '
        Me.PanelAppuntamentoIntervento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelAppuntamentoIntervento.Location = New System.Drawing.Point(455, 66)
        Me.PanelAppuntamentoIntervento.Name = "PanelAppuntamentoIntervento"
        Me.PanelAppuntamentoIntervento.Size = New System.Drawing.Size(76, 6)
        Me.PanelAppuntamentoIntervento.TabIndex = 302
        Me.PanelAppuntamentoIntervento.Visible = False
        '
        'TimerMessaggi
        '
        Me.TimerMessaggi.Interval = 5000
        '
        'TimerPanelInfoVisibile
        '
        Me.TimerPanelInfoVisibile.Interval = 200
        '
        'F_PrimoAvvio
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1387, 686)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.PanelAppuntamentoIntervento)
        Me.Controls.Add(Me.GroupBoxAmbienteTESTFE)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.GroupBoxSezioni)
        Me.Controls.Add(Me.PanelInfo)
        Me.Controls.Add(Me.GroupBoxInfoNews)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBoxMenu)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_PrimoAvvio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "F_PrimoAvvio "
        Me.GroupBoxInfoNews.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.GroupBoxMagazzino.ResumeLayout(False)
        Me.GroupBoxMagazzino.PerformLayout()
        CType(Me.ImmagineAggiungiMagazzino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInfo.ResumeLayout(False)
        Me.TabPageDashboard.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.GrigliaAnniMesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaPerGrafico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grafico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDocumenti.ResumeLayout(False)
        Me.GroupBoxInfoDocumenti.ResumeLayout(False)
        CType(Me.GrigliaUltimiDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageScadenze.ResumeLayout(False)
        Me.GroupBoxInfoScadenze.ResumeLayout(False)
        Me.GroupBoxInfoScadenze.PerformLayout()
        CType(Me.GrigliaScadenze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageSottoscorta.ResumeLayout(False)
        Me.GroupBoxInfoSottoScorta.ResumeLayout(False)
        CType(Me.GrigliaSottoScorta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBoxCampiRinominabili.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabPageMemo.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GrigliaMemo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.ImmagineAllegatoBianca2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineAllegatoBianca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineAllegato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAutomezzi.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.GrigliaScadenzeAutomezziAziendali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageLavagna.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.PanelCorpo.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.GrigliaOrdiniNSOTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineCalendarioSenzaInterventi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineCalendarioConInterventi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmaginePredefinito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineOrdinamentoDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBoxMenu.ResumeLayout(False)
        Me.GroupBoxMenu.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.LogoNoCloud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoCloud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaInfoSoftware, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoSoftware, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menu2.ResumeLayout(False)
        Me.GroupBoxNotificheFE.ResumeLayout(False)
        CType(Me.GrigliaNotificheFE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxAmbienteTESTFE.ResumeLayout(False)
        Me.GroupBoxAmbienteTESTFE.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSezioni.ResumeLayout(False)
        Me.GroupBoxSezioni.PerformLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineVuota, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineSezionePredefinita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaSezioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
