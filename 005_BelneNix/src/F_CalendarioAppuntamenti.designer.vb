Partial Class F_CalendarioAppuntamenti
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_CalendarioAppuntamenti))
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Calendario = New System.Windows.Forms.MonthCalendar()
        Me.Al = New System.Windows.Forms.TextBox()
        Me.Dal = New System.Windows.Forms.TextBox()
        Me.VisualizzazioneGiornaliera = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LabelNumeroSettimana = New System.Windows.Forms.Label()
        Me.PanelGiorno = New System.Windows.Forms.Panel()
        Me.PanelSettimana = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelRiferimento = New System.Windows.Forms.Label()
        Me.LabelIntervalloSelezionato = New System.Windows.Forms.Label()
        Me.VisualizzazioneSettimanale = New System.Windows.Forms.RadioButton()
        Me.MeseAvanti = New System.Windows.Forms.Label()
        Me.MeseIndietro = New System.Windows.Forms.Label()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.OraFine = New System.Windows.Forms.ComboBox()
        Me.OraInizio = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Intervallo = New System.Windows.Forms.ComboBox()
        Me.GrigliaTemp = New System.Windows.Forms.DataGridView()
        Me.GroupBoxRiferimento = New System.Windows.Forms.GroupBox()
        Me.ConfiguraRiferimenti = New System.Windows.Forms.Button()
        Me.Riferimento = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBoxModalitaSpostaAppuntamento = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.AnnullaSpostaAppuntamento = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TipoCalendario = New System.Windows.Forms.ComboBox()
        Me.LabelTipologia = New System.Windows.Forms.Label()
        Me.GroupBoxZone = New System.Windows.Forms.GroupBox()
        Me.ZonaDestinazione = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.GrigliaTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxRiferimento.SuspendLayout()
        Me.GroupBoxModalitaSpostaAppuntamento.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBoxZone.SuspendLayout()
        Me.SuspendLayout()
        '
        'Calendario
        '
        Me.Calendario.CalendarDimensions = New System.Drawing.Size(1, 3)
        Me.Calendario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Calendario.FirstDayOfWeek = System.Windows.Forms.Day.Monday
        Me.Calendario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calendario.Location = New System.Drawing.Point(4, 188)
        Me.Calendario.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
        Me.Calendario.MinDate = New Date(2001, 1, 1, 0, 0, 0, 0)
        Me.Calendario.Name = "Calendario"
        Me.Calendario.ShowWeekNumbers = True
        Me.Calendario.TabIndex = 0
        Me.Calendario.TabStop = False
        '
        'Al
        '
        Me.Al.BackColor = System.Drawing.SystemColors.Info
        Me.Al.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Al.Location = New System.Drawing.Point(26, 291)
        Me.Al.Name = "Al"
        Me.Al.ReadOnly = True
        Me.Al.Size = New System.Drawing.Size(126, 21)
        Me.Al.TabIndex = 152
        Me.Al.TabStop = False
        Me.Al.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Al.Visible = False
        '
        'Dal
        '
        Me.Dal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Dal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dal.Location = New System.Drawing.Point(26, 269)
        Me.Dal.Name = "Dal"
        Me.Dal.ReadOnly = True
        Me.Dal.Size = New System.Drawing.Size(126, 21)
        Me.Dal.TabIndex = 150
        Me.Dal.TabStop = False
        Me.Dal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Dal.Visible = False
        '
        'VisualizzazioneGiornaliera
        '
        Me.VisualizzazioneGiornaliera.Appearance = System.Windows.Forms.Appearance.Button
        Me.VisualizzazioneGiornaliera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzazioneGiornaliera.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzazioneGiornaliera.Location = New System.Drawing.Point(3, 9)
        Me.VisualizzazioneGiornaliera.Name = "VisualizzazioneGiornaliera"
        Me.VisualizzazioneGiornaliera.Size = New System.Drawing.Size(90, 30)
        Me.VisualizzazioneGiornaliera.TabIndex = 149
        Me.VisualizzazioneGiornaliera.Text = "Giornaliera"
        Me.VisualizzazioneGiornaliera.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.VisualizzazioneGiornaliera.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.PanelGiorno)
        Me.GroupBox2.Controls.Add(Me.PanelSettimana)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.VisualizzazioneSettimanale)
        Me.GroupBox2.Controls.Add(Me.VisualizzazioneGiornaliera)
        Me.GroupBox2.Location = New System.Drawing.Point(256, 72)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1004, 50)
        Me.GroupBox2.TabIndex = 150
        Me.GroupBox2.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox5.Controls.Add(Me.LabelNumeroSettimana)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 1.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(185, 9)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(66, 37)
        Me.GroupBox5.TabIndex = 155
        Me.GroupBox5.TabStop = False
        '
        'LabelNumeroSettimana
        '
        Me.LabelNumeroSettimana.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNumeroSettimana.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelNumeroSettimana.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroSettimana.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelNumeroSettimana.Location = New System.Drawing.Point(3, 3)
        Me.LabelNumeroSettimana.Name = "LabelNumeroSettimana"
        Me.LabelNumeroSettimana.Size = New System.Drawing.Size(62, 32)
        Me.LabelNumeroSettimana.TabIndex = 151
        Me.LabelNumeroSettimana.Text = "44°»"
        Me.LabelNumeroSettimana.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelGiorno
        '
        Me.PanelGiorno.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelGiorno.Location = New System.Drawing.Point(4, 40)
        Me.PanelGiorno.Name = "PanelGiorno"
        Me.PanelGiorno.Size = New System.Drawing.Size(88, 6)
        Me.PanelGiorno.TabIndex = 154
        '
        'PanelSettimana
        '
        Me.PanelSettimana.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelSettimana.Location = New System.Drawing.Point(94, 40)
        Me.PanelSettimana.Name = "PanelSettimana"
        Me.PanelSettimana.Size = New System.Drawing.Size(88, 6)
        Me.PanelSettimana.TabIndex = 153
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.LabelRiferimento)
        Me.GroupBox3.Controls.Add(Me.LabelIntervalloSelezionato)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 1.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(252, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(748, 37)
        Me.GroupBox3.TabIndex = 151
        Me.GroupBox3.TabStop = False
        '
        'LabelRiferimento
        '
        Me.LabelRiferimento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelRiferimento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelRiferimento.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRiferimento.ForeColor = System.Drawing.Color.Silver
        Me.LabelRiferimento.Location = New System.Drawing.Point(364, 3)
        Me.LabelRiferimento.Name = "LabelRiferimento"
        Me.LabelRiferimento.Size = New System.Drawing.Size(380, 32)
        Me.LabelRiferimento.TabIndex = 152
        Me.LabelRiferimento.Text = "..."
        Me.LabelRiferimento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelIntervalloSelezionato
        '
        Me.LabelIntervalloSelezionato.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIntervalloSelezionato.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelIntervalloSelezionato.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIntervalloSelezionato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelIntervalloSelezionato.Location = New System.Drawing.Point(3, 3)
        Me.LabelIntervalloSelezionato.Name = "LabelIntervalloSelezionato"
        Me.LabelIntervalloSelezionato.Size = New System.Drawing.Size(742, 32)
        Me.LabelIntervalloSelezionato.TabIndex = 151
        Me.LabelIntervalloSelezionato.Text = "21/03/2016 - 21/03/2016"
        Me.LabelIntervalloSelezionato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VisualizzazioneSettimanale
        '
        Me.VisualizzazioneSettimanale.Appearance = System.Windows.Forms.Appearance.Button
        Me.VisualizzazioneSettimanale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzazioneSettimanale.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzazioneSettimanale.Location = New System.Drawing.Point(93, 9)
        Me.VisualizzazioneSettimanale.Name = "VisualizzazioneSettimanale"
        Me.VisualizzazioneSettimanale.Size = New System.Drawing.Size(90, 30)
        Me.VisualizzazioneSettimanale.TabIndex = 150
        Me.VisualizzazioneSettimanale.Text = "Settimanale"
        Me.VisualizzazioneSettimanale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.VisualizzazioneSettimanale.UseVisualStyleBackColor = True
        '
        'MeseAvanti
        '
        Me.MeseAvanti.AutoSize = True
        Me.MeseAvanti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MeseAvanti.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MeseAvanti.Location = New System.Drawing.Point(232, 217)
        Me.MeseAvanti.Name = "MeseAvanti"
        Me.MeseAvanti.Size = New System.Drawing.Size(15, 16)
        Me.MeseAvanti.TabIndex = 151
        Me.MeseAvanti.Text = "»"
        '
        'MeseIndietro
        '
        Me.MeseIndietro.AutoSize = True
        Me.MeseIndietro.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MeseIndietro.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MeseIndietro.Location = New System.Drawing.Point(10, 217)
        Me.MeseIndietro.Name = "MeseIndietro"
        Me.MeseIndietro.Size = New System.Drawing.Size(15, 16)
        Me.MeseIndietro.TabIndex = 152
        Me.MeseIndietro.Text = "«"
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(256, 124)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(1004, 558)
        Me.Griglia.TabIndex = 153
        Me.Griglia.TabStop = False
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-6, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 306
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Stampa})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 305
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
        'Stampa
        '
        Me.Stampa.AutoSize = False
        Me.Stampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stampa.ForeColor = System.Drawing.Color.Black
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Stampa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(80, 50)
        Me.Stampa.Text = "Stampa"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(653, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(548, 43)
        Me.LabelMenuTitolo.TabIndex = 307
        Me.LabelMenuTitolo.Text = "» calendario appuntamenti ..."
        Me.LabelMenuTitolo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(256, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1004, 16)
        Me.Label1.TabIndex = 308
        Me.Label1.Text = "Visualizzazione                                                      / Perio" & _
            "do selezionato"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.OraFine)
        Me.GroupBox1.Controls.Add(Me.OraInizio)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 648)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(141, 35)
        Me.GroupBox1.TabIndex = 309
        Me.GroupBox1.TabStop = False
        '
        'OraFine
        '
        Me.OraFine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OraFine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OraFine.FormattingEnabled = True
        Me.OraFine.Items.AddRange(New Object() {"00:00", "01:00", "02:00", "03:00", "04:00", "05:00", "06:00", "07:00", "08:00", "09:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00"})
        Me.OraFine.Location = New System.Drawing.Point(70, 9)
        Me.OraFine.Name = "OraFine"
        Me.OraFine.Size = New System.Drawing.Size(69, 23)
        Me.OraFine.TabIndex = 277
        Me.OraFine.TabStop = False
        '
        'OraInizio
        '
        Me.OraInizio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OraInizio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OraInizio.FormattingEnabled = True
        Me.OraInizio.Items.AddRange(New Object() {"00:00", "01:00", "02:00", "03:00", "04:00", "05:00", "06:00", "07:00", "08:00", "09:00", "10:00", "11:00", "12:00", "13:00", "14:00", "15:00", "16:00", "17:00", "18:00", "19:00", "20:00", "21:00", "22:00", "23:00"})
        Me.OraInizio.Location = New System.Drawing.Point(2, 9)
        Me.OraInizio.Name = "OraInizio"
        Me.OraInizio.Size = New System.Drawing.Size(67, 23)
        Me.OraInizio.TabIndex = 276
        Me.OraInizio.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Intervallo)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(149, 648)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(104, 35)
        Me.GroupBox4.TabIndex = 310
        Me.GroupBox4.TabStop = False
        '
        'Intervallo
        '
        Me.Intervallo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Intervallo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Intervallo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Intervallo.FormattingEnabled = True
        Me.Intervallo.Items.AddRange(New Object() {"15 min.", "30 min.", "60 min."})
        Me.Intervallo.Location = New System.Drawing.Point(2, 9)
        Me.Intervallo.Name = "Intervallo"
        Me.Intervallo.Size = New System.Drawing.Size(100, 23)
        Me.Intervallo.TabIndex = 275
        Me.Intervallo.TabStop = False
        '
        'GrigliaTemp
        '
        Me.GrigliaTemp.AllowUserToAddRows = False
        Me.GrigliaTemp.AllowUserToDeleteRows = False
        Me.GrigliaTemp.AllowUserToResizeColumns = False
        Me.GrigliaTemp.AllowUserToResizeRows = False
        Me.GrigliaTemp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaTemp.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTemp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTemp.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaTemp.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTemp.Location = New System.Drawing.Point(260, 529)
        Me.GrigliaTemp.Name = "GrigliaTemp"
        Me.GrigliaTemp.RowHeadersVisible = False
        Me.GrigliaTemp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTemp.Size = New System.Drawing.Size(996, 149)
        Me.GrigliaTemp.TabIndex = 311
        Me.GrigliaTemp.TabStop = False
        Me.GrigliaTemp.Visible = False
        '
        'GroupBoxRiferimento
        '
        Me.GroupBoxRiferimento.Controls.Add(Me.ConfiguraRiferimenti)
        Me.GroupBoxRiferimento.Controls.Add(Me.Riferimento)
        Me.GroupBoxRiferimento.Controls.Add(Me.Label5)
        Me.GroupBoxRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxRiferimento.Location = New System.Drawing.Point(5, 148)
        Me.GroupBoxRiferimento.Name = "GroupBoxRiferimento"
        Me.GroupBoxRiferimento.Size = New System.Drawing.Size(247, 52)
        Me.GroupBoxRiferimento.TabIndex = 315
        Me.GroupBoxRiferimento.TabStop = False
        '
        'ConfiguraRiferimenti
        '
        Me.ConfiguraRiferimenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraRiferimenti.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraRiferimenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraRiferimenti.Location = New System.Drawing.Point(220, 25)
        Me.ConfiguraRiferimenti.Name = "ConfiguraRiferimenti"
        Me.ConfiguraRiferimenti.Size = New System.Drawing.Size(26, 25)
        Me.ConfiguraRiferimenti.TabIndex = 282
        Me.ConfiguraRiferimenti.TabStop = False
        Me.ConfiguraRiferimenti.Text = "«"
        Me.ConfiguraRiferimenti.UseVisualStyleBackColor = True
        '
        'Riferimento
        '
        Me.Riferimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Riferimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Riferimento.FormattingEnabled = True
        Me.Riferimento.IntegralHeight = False
        Me.Riferimento.Location = New System.Drawing.Point(2, 26)
        Me.Riferimento.Name = "Riferimento"
        Me.Riferimento.Size = New System.Drawing.Size(218, 23)
        Me.Riferimento.TabIndex = 281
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
        Me.Label5.Size = New System.Drawing.Size(243, 16)
        Me.Label5.TabIndex = 280
        Me.Label5.Text = "Riferimento"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxModalitaSpostaAppuntamento
        '
        Me.GroupBoxModalitaSpostaAppuntamento.Controls.Add(Me.Label4)
        Me.GroupBoxModalitaSpostaAppuntamento.Controls.Add(Me.AnnullaSpostaAppuntamento)
        Me.GroupBoxModalitaSpostaAppuntamento.Controls.Add(Me.Label3)
        Me.GroupBoxModalitaSpostaAppuntamento.Location = New System.Drawing.Point(86, -2)
        Me.GroupBoxModalitaSpostaAppuntamento.Name = "GroupBoxModalitaSpostaAppuntamento"
        Me.GroupBoxModalitaSpostaAppuntamento.Size = New System.Drawing.Size(383, 48)
        Me.GroupBoxModalitaSpostaAppuntamento.TabIndex = 316
        Me.GroupBoxModalitaSpostaAppuntamento.TabStop = False
        Me.GroupBoxModalitaSpostaAppuntamento.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(6, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(293, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "(selezionare la nuova posizione per l'appuntamento)"
        '
        'AnnullaSpostaAppuntamento
        '
        Me.AnnullaSpostaAppuntamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AnnullaSpostaAppuntamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AnnullaSpostaAppuntamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnullaSpostaAppuntamento.Location = New System.Drawing.Point(299, 7)
        Me.AnnullaSpostaAppuntamento.Name = "AnnullaSpostaAppuntamento"
        Me.AnnullaSpostaAppuntamento.Size = New System.Drawing.Size(83, 39)
        Me.AnnullaSpostaAppuntamento.TabIndex = 1
        Me.AnnullaSpostaAppuntamento.Text = "Annulla"
        Me.AnnullaSpostaAppuntamento.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(9, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(240, 18)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Modalità ""Sposta Appuntamento"""
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TipoCalendario)
        Me.GroupBox6.Controls.Add(Me.LabelTipologia)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(5, 53)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(247, 52)
        Me.GroupBox6.TabIndex = 317
        Me.GroupBox6.TabStop = False
        '
        'TipoCalendario
        '
        Me.TipoCalendario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoCalendario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoCalendario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoCalendario.FormattingEnabled = True
        Me.TipoCalendario.IntegralHeight = False
        Me.TipoCalendario.Items.AddRange(New Object() {"Appuntamenti", "Interventi"})
        Me.TipoCalendario.Location = New System.Drawing.Point(2, 26)
        Me.TipoCalendario.Name = "TipoCalendario"
        Me.TipoCalendario.Size = New System.Drawing.Size(243, 23)
        Me.TipoCalendario.TabIndex = 281
        '
        'LabelTipologia
        '
        Me.LabelTipologia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTipologia.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelTipologia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTipologia.ForeColor = System.Drawing.Color.Gray
        Me.LabelTipologia.Location = New System.Drawing.Point(2, 9)
        Me.LabelTipologia.Name = "LabelTipologia"
        Me.LabelTipologia.Size = New System.Drawing.Size(243, 16)
        Me.LabelTipologia.TabIndex = 280
        Me.LabelTipologia.Text = "Tipo Calendario"
        Me.LabelTipologia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxZone
        '
        Me.GroupBoxZone.Controls.Add(Me.ZonaDestinazione)
        Me.GroupBoxZone.Controls.Add(Me.Label2)
        Me.GroupBoxZone.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxZone.Location = New System.Drawing.Point(5, 101)
        Me.GroupBoxZone.Name = "GroupBoxZone"
        Me.GroupBoxZone.Size = New System.Drawing.Size(247, 52)
        Me.GroupBoxZone.TabIndex = 320
        Me.GroupBoxZone.TabStop = False
        '
        'ZonaDestinazione
        '
        Me.ZonaDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ZonaDestinazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZonaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZonaDestinazione.FormattingEnabled = True
        Me.ZonaDestinazione.IntegralHeight = False
        Me.ZonaDestinazione.Items.AddRange(New Object() {"Appuntamenti", "Interventi"})
        Me.ZonaDestinazione.Location = New System.Drawing.Point(2, 26)
        Me.ZonaDestinazione.Name = "ZonaDestinazione"
        Me.ZonaDestinazione.Size = New System.Drawing.Size(243, 23)
        Me.ZonaDestinazione.TabIndex = 281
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
        Me.Label2.Size = New System.Drawing.Size(243, 16)
        Me.Label2.TabIndex = 280
        Me.Label2.Text = "Zona"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'F_CalendarioAppuntamenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.GroupBoxModalitaSpostaAppuntamento)
        Me.Controls.Add(Me.GrigliaTemp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.Griglia)
        Me.Controls.Add(Me.Al)
        Me.Controls.Add(Me.Dal)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MeseIndietro)
        Me.Controls.Add(Me.MeseAvanti)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBoxZone)
        Me.Controls.Add(Me.GroupBoxRiferimento)
        Me.Controls.Add(Me.Calendario)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_CalendarioAppuntamenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calendario Appuntamenti"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.GrigliaTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRiferimento.ResumeLayout(False)
        Me.GroupBoxModalitaSpostaAppuntamento.ResumeLayout(False)
        Me.GroupBoxModalitaSpostaAppuntamento.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBoxZone.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
