Partial Class F_LorvoTiaLPL80107
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_LorvoTiaLPL80107))
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.InviaCommesse = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaSituazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Stato = New System.Windows.Forms.TextBox()
        Me.Indice = New System.Windows.Forms.TextBox()
        Me.Data = New System.Windows.Forms.TextBox()
        Me.Inserisci = New System.Windows.Forms.Button()
        Me.ConfiguraFormati = New System.Windows.Forms.Button()
        Me.Formato = New System.Windows.Forms.ComboBox()
        Me.MQTotali = New System.Windows.Forms.TextBox()
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox()
        Me.ResetCampiAnagrafica = New System.Windows.Forms.Button()
        Me.RagioneSociale = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Commessa = New System.Windows.Forms.TextBox()
        Me.GrigliaLavorazioniDaInviare = New System.Windows.Forms.DataGridView()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.UrlFTPUpload = New System.Windows.Forms.TextBox()
        Me.TESTDownload = New System.Windows.Forms.Button()
        Me.PasswordFTP = New System.Windows.Forms.TextBox()
        Me.UserFTP = New System.Windows.Forms.TextBox()
        Me.UrlFTPDownload = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SbloccaParametri = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.IndiceCommesseFuture = New System.Windows.Forms.TextBox()
        Me.DataCommesseFuture = New System.Windows.Forms.TextBox()
        Me.InserisciCommesseFuture = New System.Windows.Forms.Button()
        Me.ConfiguraFormatiCommesseFuture = New System.Windows.Forms.Button()
        Me.FormatoCommesseFuture = New System.Windows.Forms.ComboBox()
        Me.MQTotaliCommesseFuture = New System.Windows.Forms.TextBox()
        Me.IndiceAnagraficaCommesseFuture = New System.Windows.Forms.ComboBox()
        Me.CodiceAnagraficaCommesseFuture = New System.Windows.Forms.TextBox()
        Me.ResetCampiAnagraficaCommesseFuture = New System.Windows.Forms.Button()
        Me.RagioneSocialeCommesseFuture = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CommessaCommesseFuture = New System.Windows.Forms.TextBox()
        Me.GrigliaCommesseFuture = New System.Windows.Forms.DataGridView()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GrigliaLavorazioniDaInviare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GrigliaCommesseFuture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-6, 51)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 303
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(920, 4)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(281, 43)
        Me.LabelMenuTitolo.TabIndex = 302
        Me.LabelMenuTitolo.Text = "» LPL 80/107 ..."
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.InviaCommesse, Me.AggiornaSituazione})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 301
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'Chiudi
        '
        Me.Chiudi.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Chiudi.AutoSize = False
        Me.Chiudi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chiudi.ForeColor = System.Drawing.Color.Black
        Me.Chiudi.Image = CType(resources.GetObject("Chiudi.Image"), System.Drawing.Image)
        Me.Chiudi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Chiudi.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(60, 50)
        Me.Chiudi.Text = "Chiudi"
        Me.Chiudi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chiudi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'InviaCommesse
        '
        Me.InviaCommesse.AutoSize = False
        Me.InviaCommesse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InviaCommesse.ForeColor = System.Drawing.Color.Black
        Me.InviaCommesse.Image = CType(resources.GetObject("InviaCommesse.Image"), System.Drawing.Image)
        Me.InviaCommesse.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.InviaCommesse.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.InviaCommesse.Name = "InviaCommesse"
        Me.InviaCommesse.Size = New System.Drawing.Size(110, 50)
        Me.InviaCommesse.Text = "Invia Commesse"
        Me.InviaCommesse.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.InviaCommesse.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AggiornaSituazione
        '
        Me.AggiornaSituazione.AutoSize = False
        Me.AggiornaSituazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiornaSituazione.ForeColor = System.Drawing.Color.Black
        Me.AggiornaSituazione.Image = CType(resources.GetObject("AggiornaSituazione.Image"), System.Drawing.Image)
        Me.AggiornaSituazione.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AggiornaSituazione.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AggiornaSituazione.Name = "AggiornaSituazione"
        Me.AggiornaSituazione.Size = New System.Drawing.Size(125, 50)
        Me.AggiornaSituazione.Text = "Aggiorna Situazione"
        Me.AggiornaSituazione.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AggiornaSituazione.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(700, 4)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 146
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Stato)
        Me.GroupBox1.Controls.Add(Me.Indice)
        Me.GroupBox1.Controls.Add(Me.Data)
        Me.GroupBox1.Controls.Add(Me.Inserisci)
        Me.GroupBox1.Controls.Add(Me.ConfiguraFormati)
        Me.GroupBox1.Controls.Add(Me.Formato)
        Me.GroupBox1.Controls.Add(Me.MQTotali)
        Me.GroupBox1.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox1.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBox1.Controls.Add(Me.ResetCampiAnagrafica)
        Me.GroupBox1.Controls.Add(Me.RagioneSociale)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Commessa)
        Me.GroupBox1.Controls.Add(Me.GrigliaLavorazioniDaInviare)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1255, 281)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Stato
        '
        Me.Stato.Location = New System.Drawing.Point(226, 138)
        Me.Stato.Name = "Stato"
        Me.Stato.Size = New System.Drawing.Size(108, 21)
        Me.Stato.TabIndex = 563
        Me.Stato.Visible = False
        '
        'Indice
        '
        Me.Indice.BackColor = System.Drawing.Color.Red
        Me.Indice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indice.Location = New System.Drawing.Point(7, 156)
        Me.Indice.MaxLength = 255
        Me.Indice.Name = "Indice"
        Me.Indice.Size = New System.Drawing.Size(76, 21)
        Me.Indice.TabIndex = 562
        Me.Indice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Indice.Visible = False
        '
        'Data
        '
        Me.Data.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data.Location = New System.Drawing.Point(4, 28)
        Me.Data.MaxLength = 255
        Me.Data.Multiline = True
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(76, 23)
        Me.Data.TabIndex = 0
        Me.Data.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Inserisci
        '
        Me.Inserisci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Inserisci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Inserisci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inserisci.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Inserisci.Location = New System.Drawing.Point(1163, 27)
        Me.Inserisci.Name = "Inserisci"
        Me.Inserisci.Size = New System.Drawing.Size(89, 25)
        Me.Inserisci.TabIndex = 560
        Me.Inserisci.Text = "Inserisci"
        Me.Inserisci.UseVisualStyleBackColor = True
        '
        'ConfiguraFormati
        '
        Me.ConfiguraFormati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraFormati.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraFormati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraFormati.Location = New System.Drawing.Point(385, 27)
        Me.ConfiguraFormati.Name = "ConfiguraFormati"
        Me.ConfiguraFormati.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraFormati.TabIndex = 559
        Me.ConfiguraFormati.TabStop = False
        Me.ConfiguraFormati.Text = "«"
        Me.ConfiguraFormati.UseVisualStyleBackColor = True
        '
        'Formato
        '
        Me.Formato.BackColor = System.Drawing.Color.White
        Me.Formato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Formato.FormattingEnabled = True
        Me.Formato.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Formato.IntegralHeight = False
        Me.Formato.ItemHeight = 15
        Me.Formato.Location = New System.Drawing.Point(247, 28)
        Me.Formato.MaxLength = 255
        Me.Formato.Name = "Formato"
        Me.Formato.Size = New System.Drawing.Size(138, 23)
        Me.Formato.TabIndex = 3
        '
        'MQTotali
        '
        Me.MQTotali.BackColor = System.Drawing.Color.White
        Me.MQTotali.Location = New System.Drawing.Point(176, 28)
        Me.MQTotali.Multiline = True
        Me.MQTotali.Name = "MQTotali"
        Me.MQTotali.Size = New System.Drawing.Size(70, 23)
        Me.MQTotali.TabIndex = 2
        Me.MQTotali.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(99, 154)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(76, 23)
        Me.IndiceAnagrafica.TabIndex = 556
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.SystemColors.Info
        Me.CodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(410, 28)
        Me.CodiceAnagrafica.Multiline = True
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(76, 23)
        Me.CodiceAnagrafica.TabIndex = 4
        '
        'ResetCampiAnagrafica
        '
        Me.ResetCampiAnagrafica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCampiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiAnagrafica.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiAnagrafica.Image = CType(resources.GetObject("ResetCampiAnagrafica.Image"), System.Drawing.Image)
        Me.ResetCampiAnagrafica.Location = New System.Drawing.Point(1139, 27)
        Me.ResetCampiAnagrafica.Name = "ResetCampiAnagrafica"
        Me.ResetCampiAnagrafica.Size = New System.Drawing.Size(25, 25)
        Me.ResetCampiAnagrafica.TabIndex = 555
        Me.ResetCampiAnagrafica.TabStop = False
        Me.ResetCampiAnagrafica.UseVisualStyleBackColor = True
        '
        'RagioneSociale
        '
        Me.RagioneSociale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RagioneSociale.BackColor = System.Drawing.SystemColors.Info
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.ItemHeight = 15
        Me.RagioneSociale.Location = New System.Drawing.Point(487, 28)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(652, 23)
        Me.RagioneSociale.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(4, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(1247, 16)
        Me.Label5.TabIndex = 552
        Me.Label5.Text = "Stato lucidatrice"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Commessa
        '
        Me.Commessa.BackColor = System.Drawing.Color.White
        Me.Commessa.Enabled = False
        Me.Commessa.Location = New System.Drawing.Point(81, 28)
        Me.Commessa.Multiline = True
        Me.Commessa.Name = "Commessa"
        Me.Commessa.Size = New System.Drawing.Size(94, 23)
        Me.Commessa.TabIndex = 1
        '
        'GrigliaLavorazioniDaInviare
        '
        Me.GrigliaLavorazioniDaInviare.AllowUserToAddRows = False
        Me.GrigliaLavorazioniDaInviare.AllowUserToDeleteRows = False
        Me.GrigliaLavorazioniDaInviare.AllowUserToResizeColumns = False
        Me.GrigliaLavorazioniDaInviare.AllowUserToResizeRows = False
        Me.GrigliaLavorazioniDaInviare.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaLavorazioniDaInviare.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaLavorazioniDaInviare.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaLavorazioniDaInviare.ColumnHeadersHeight = 24
        Me.GrigliaLavorazioniDaInviare.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrigliaLavorazioniDaInviare.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaLavorazioniDaInviare.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaLavorazioniDaInviare.Location = New System.Drawing.Point(4, 52)
        Me.GrigliaLavorazioniDaInviare.MultiSelect = False
        Me.GrigliaLavorazioniDaInviare.Name = "GrigliaLavorazioniDaInviare"
        Me.GrigliaLavorazioniDaInviare.RowHeadersVisible = False
        Me.GrigliaLavorazioniDaInviare.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaLavorazioniDaInviare.Size = New System.Drawing.Size(1247, 224)
        Me.GrigliaLavorazioniDaInviare.TabIndex = 3
        Me.GrigliaLavorazioniDaInviare.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.UrlFTPUpload)
        Me.GroupBox2.Controls.Add(Me.TESTDownload)
        Me.GroupBox2.Controls.Add(Me.PasswordFTP)
        Me.GroupBox2.Controls.Add(Me.UserFTP)
        Me.GroupBox2.Controls.Add(Me.UrlFTPDownload)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 628)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1256, 55)
        Me.GroupBox2.TabIndex = 306
        Me.GroupBox2.TabStop = False
        '
        'UrlFTPUpload
        '
        Me.UrlFTPUpload.BackColor = System.Drawing.Color.White
        Me.UrlFTPUpload.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UrlFTPUpload.Location = New System.Drawing.Point(398, 29)
        Me.UrlFTPUpload.Name = "UrlFTPUpload"
        Me.UrlFTPUpload.Size = New System.Drawing.Size(332, 21)
        Me.UrlFTPUpload.TabIndex = 1
        Me.UrlFTPUpload.TabStop = False
        '
        'TESTDownload
        '
        Me.TESTDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TESTDownload.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TESTDownload.Location = New System.Drawing.Point(336, 28)
        Me.TESTDownload.Name = "TESTDownload"
        Me.TESTDownload.Size = New System.Drawing.Size(62, 23)
        Me.TESTDownload.TabIndex = 266
        Me.TESTDownload.TabStop = False
        Me.TESTDownload.Text = "« TEST"
        Me.TESTDownload.UseVisualStyleBackColor = True
        '
        'PasswordFTP
        '
        Me.PasswordFTP.BackColor = System.Drawing.Color.White
        Me.PasswordFTP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordFTP.Location = New System.Drawing.Point(825, 29)
        Me.PasswordFTP.Name = "PasswordFTP"
        Me.PasswordFTP.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordFTP.Size = New System.Drawing.Size(97, 21)
        Me.PasswordFTP.TabIndex = 3
        Me.PasswordFTP.TabStop = False
        '
        'UserFTP
        '
        Me.UserFTP.BackColor = System.Drawing.Color.White
        Me.UserFTP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserFTP.Location = New System.Drawing.Point(731, 29)
        Me.UserFTP.Name = "UserFTP"
        Me.UserFTP.Size = New System.Drawing.Size(93, 21)
        Me.UserFTP.TabIndex = 2
        Me.UserFTP.TabStop = False
        '
        'UrlFTPDownload
        '
        Me.UrlFTPDownload.BackColor = System.Drawing.Color.White
        Me.UrlFTPDownload.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UrlFTPDownload.Location = New System.Drawing.Point(4, 29)
        Me.UrlFTPDownload.Name = "UrlFTPDownload"
        Me.UrlFTPDownload.Size = New System.Drawing.Size(332, 21)
        Me.UrlFTPDownload.TabIndex = 0
        Me.UrlFTPDownload.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(4, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1248, 16)
        Me.Label1.TabIndex = 262
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SbloccaParametri
        '
        Me.SbloccaParametri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SbloccaParametri.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SbloccaParametri.Font = New System.Drawing.Font("Consolas", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SbloccaParametri.Location = New System.Drawing.Point(1059, 656)
        Me.SbloccaParametri.Name = "SbloccaParametri"
        Me.SbloccaParametri.Size = New System.Drawing.Size(198, 23)
        Me.SbloccaParametri.TabIndex = 307
        Me.SbloccaParametri.TabStop = False
        Me.SbloccaParametri.Text = "« SBLOCCA"
        Me.SbloccaParametri.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.IndiceCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.DataCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.InserisciCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.ConfiguraFormatiCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.FormatoCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.MQTotaliCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.IndiceAnagraficaCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.CodiceAnagraficaCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.ResetCampiAnagraficaCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.RagioneSocialeCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.CommessaCommesseFuture)
        Me.GroupBox3.Controls.Add(Me.GrigliaCommesseFuture)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(5, 331)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1255, 300)
        Me.GroupBox3.TabIndex = 308
        Me.GroupBox3.TabStop = False
        '
        'IndiceCommesseFuture
        '
        Me.IndiceCommesseFuture.BackColor = System.Drawing.Color.Red
        Me.IndiceCommesseFuture.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndiceCommesseFuture.Location = New System.Drawing.Point(7, 156)
        Me.IndiceCommesseFuture.MaxLength = 255
        Me.IndiceCommesseFuture.Name = "IndiceCommesseFuture"
        Me.IndiceCommesseFuture.Size = New System.Drawing.Size(76, 21)
        Me.IndiceCommesseFuture.TabIndex = 562
        Me.IndiceCommesseFuture.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.IndiceCommesseFuture.Visible = False
        '
        'DataCommesseFuture
        '
        Me.DataCommesseFuture.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataCommesseFuture.Location = New System.Drawing.Point(4, 28)
        Me.DataCommesseFuture.MaxLength = 255
        Me.DataCommesseFuture.Multiline = True
        Me.DataCommesseFuture.Name = "DataCommesseFuture"
        Me.DataCommesseFuture.Size = New System.Drawing.Size(76, 23)
        Me.DataCommesseFuture.TabIndex = 0
        Me.DataCommesseFuture.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'InserisciCommesseFuture
        '
        Me.InserisciCommesseFuture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InserisciCommesseFuture.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciCommesseFuture.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciCommesseFuture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InserisciCommesseFuture.Location = New System.Drawing.Point(1163, 27)
        Me.InserisciCommesseFuture.Name = "InserisciCommesseFuture"
        Me.InserisciCommesseFuture.Size = New System.Drawing.Size(89, 25)
        Me.InserisciCommesseFuture.TabIndex = 560
        Me.InserisciCommesseFuture.Text = "Inserisci"
        Me.InserisciCommesseFuture.UseVisualStyleBackColor = True
        '
        'ConfiguraFormatiCommesseFuture
        '
        Me.ConfiguraFormatiCommesseFuture.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraFormatiCommesseFuture.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraFormatiCommesseFuture.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraFormatiCommesseFuture.Location = New System.Drawing.Point(385, 27)
        Me.ConfiguraFormatiCommesseFuture.Name = "ConfiguraFormatiCommesseFuture"
        Me.ConfiguraFormatiCommesseFuture.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraFormatiCommesseFuture.TabIndex = 559
        Me.ConfiguraFormatiCommesseFuture.TabStop = False
        Me.ConfiguraFormatiCommesseFuture.Text = "«"
        Me.ConfiguraFormatiCommesseFuture.UseVisualStyleBackColor = True
        '
        'FormatoCommesseFuture
        '
        Me.FormatoCommesseFuture.BackColor = System.Drawing.Color.White
        Me.FormatoCommesseFuture.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatoCommesseFuture.FormattingEnabled = True
        Me.FormatoCommesseFuture.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FormatoCommesseFuture.IntegralHeight = False
        Me.FormatoCommesseFuture.ItemHeight = 15
        Me.FormatoCommesseFuture.Location = New System.Drawing.Point(247, 28)
        Me.FormatoCommesseFuture.MaxLength = 255
        Me.FormatoCommesseFuture.Name = "FormatoCommesseFuture"
        Me.FormatoCommesseFuture.Size = New System.Drawing.Size(138, 23)
        Me.FormatoCommesseFuture.TabIndex = 3
        '
        'MQTotaliCommesseFuture
        '
        Me.MQTotaliCommesseFuture.BackColor = System.Drawing.Color.White
        Me.MQTotaliCommesseFuture.Location = New System.Drawing.Point(176, 28)
        Me.MQTotaliCommesseFuture.Multiline = True
        Me.MQTotaliCommesseFuture.Name = "MQTotaliCommesseFuture"
        Me.MQTotaliCommesseFuture.Size = New System.Drawing.Size(70, 23)
        Me.MQTotaliCommesseFuture.TabIndex = 2
        Me.MQTotaliCommesseFuture.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'IndiceAnagraficaCommesseFuture
        '
        Me.IndiceAnagraficaCommesseFuture.BackColor = System.Drawing.Color.White
        Me.IndiceAnagraficaCommesseFuture.FormattingEnabled = True
        Me.IndiceAnagraficaCommesseFuture.Location = New System.Drawing.Point(99, 154)
        Me.IndiceAnagraficaCommesseFuture.Name = "IndiceAnagraficaCommesseFuture"
        Me.IndiceAnagraficaCommesseFuture.Size = New System.Drawing.Size(76, 23)
        Me.IndiceAnagraficaCommesseFuture.TabIndex = 556
        Me.IndiceAnagraficaCommesseFuture.TabStop = False
        Me.IndiceAnagraficaCommesseFuture.Visible = False
        '
        'CodiceAnagraficaCommesseFuture
        '
        Me.CodiceAnagraficaCommesseFuture.BackColor = System.Drawing.SystemColors.Info
        Me.CodiceAnagraficaCommesseFuture.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagraficaCommesseFuture.Location = New System.Drawing.Point(410, 28)
        Me.CodiceAnagraficaCommesseFuture.Multiline = True
        Me.CodiceAnagraficaCommesseFuture.Name = "CodiceAnagraficaCommesseFuture"
        Me.CodiceAnagraficaCommesseFuture.Size = New System.Drawing.Size(76, 23)
        Me.CodiceAnagraficaCommesseFuture.TabIndex = 4
        '
        'ResetCampiAnagraficaCommesseFuture
        '
        Me.ResetCampiAnagraficaCommesseFuture.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCampiAnagraficaCommesseFuture.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiAnagraficaCommesseFuture.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiAnagraficaCommesseFuture.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiAnagraficaCommesseFuture.Image = CType(resources.GetObject("ResetCampiAnagraficaCommesseFuture.Image"), System.Drawing.Image)
        Me.ResetCampiAnagraficaCommesseFuture.Location = New System.Drawing.Point(1139, 27)
        Me.ResetCampiAnagraficaCommesseFuture.Name = "ResetCampiAnagraficaCommesseFuture"
        Me.ResetCampiAnagraficaCommesseFuture.Size = New System.Drawing.Size(25, 25)
        Me.ResetCampiAnagraficaCommesseFuture.TabIndex = 555
        Me.ResetCampiAnagraficaCommesseFuture.TabStop = False
        Me.ResetCampiAnagraficaCommesseFuture.UseVisualStyleBackColor = True
        '
        'RagioneSocialeCommesseFuture
        '
        Me.RagioneSocialeCommesseFuture.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RagioneSocialeCommesseFuture.BackColor = System.Drawing.SystemColors.Info
        Me.RagioneSocialeCommesseFuture.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeCommesseFuture.FormattingEnabled = True
        Me.RagioneSocialeCommesseFuture.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSocialeCommesseFuture.IntegralHeight = False
        Me.RagioneSocialeCommesseFuture.ItemHeight = 15
        Me.RagioneSocialeCommesseFuture.Location = New System.Drawing.Point(487, 28)
        Me.RagioneSocialeCommesseFuture.MaxLength = 255
        Me.RagioneSocialeCommesseFuture.Name = "RagioneSocialeCommesseFuture"
        Me.RagioneSocialeCommesseFuture.Size = New System.Drawing.Size(652, 23)
        Me.RagioneSocialeCommesseFuture.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.DarkGray
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(4, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1247, 16)
        Me.Label2.TabIndex = 552
        Me.Label2.Text = "Commesse Future"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CommessaCommesseFuture
        '
        Me.CommessaCommesseFuture.BackColor = System.Drawing.Color.White
        Me.CommessaCommesseFuture.Enabled = False
        Me.CommessaCommesseFuture.Location = New System.Drawing.Point(81, 28)
        Me.CommessaCommesseFuture.Multiline = True
        Me.CommessaCommesseFuture.Name = "CommessaCommesseFuture"
        Me.CommessaCommesseFuture.Size = New System.Drawing.Size(94, 23)
        Me.CommessaCommesseFuture.TabIndex = 1
        '
        'GrigliaCommesseFuture
        '
        Me.GrigliaCommesseFuture.AllowUserToAddRows = False
        Me.GrigliaCommesseFuture.AllowUserToDeleteRows = False
        Me.GrigliaCommesseFuture.AllowUserToResizeColumns = False
        Me.GrigliaCommesseFuture.AllowUserToResizeRows = False
        Me.GrigliaCommesseFuture.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaCommesseFuture.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaCommesseFuture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaCommesseFuture.ColumnHeadersHeight = 24
        Me.GrigliaCommesseFuture.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrigliaCommesseFuture.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaCommesseFuture.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaCommesseFuture.Location = New System.Drawing.Point(4, 52)
        Me.GrigliaCommesseFuture.MultiSelect = False
        Me.GrigliaCommesseFuture.Name = "GrigliaCommesseFuture"
        Me.GrigliaCommesseFuture.RowHeadersVisible = False
        Me.GrigliaCommesseFuture.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaCommesseFuture.Size = New System.Drawing.Size(1247, 243)
        Me.GrigliaCommesseFuture.TabIndex = 3
        Me.GrigliaCommesseFuture.TabStop = False
        '
        'F_LorvoTiaLPL80107
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.SbloccaParametri)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.PulsantePerImmagine)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_LorvoTiaLPL80107"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lucidatrice LPL 80/107"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GrigliaLavorazioniDaInviare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.GrigliaCommesseFuture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
