<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_TabellaAgenti
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_TabellaAgenti))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GrigliaMovimentiAgenti = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TipoProvvigione = New System.Windows.Forms.ComboBox()
        Me.PercentualeProvvigione = New System.Windows.Forms.TextBox()
        Me.CancellaTutto = New System.Windows.Forms.Button()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.Inserisci = New System.Windows.Forms.Button()
        Me.IndiceSelezione = New System.Windows.Forms.TextBox()
        Me.Codice = New System.Windows.Forms.TextBox()
        Me.Attivo = New System.Windows.Forms.CheckBox()
        Me.Agente = New System.Windows.Forms.TextBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.GroupBoxProvvigioniGruppo = New System.Windows.Forms.GroupBox()
        Me.IndiceProvvigioneGruppo = New System.Windows.Forms.TextBox()
        Me.InserisciProvvigioneGruppo = New System.Windows.Forms.Button()
        Me.PercentualeProvvigioneGruppo = New System.Windows.Forms.TextBox()
        Me.GruppoProvvigione = New System.Windows.Forms.ComboBox()
        Me.GrigliaProvvigioniGruppo = New System.Windows.Forms.DataGridView()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.RiallineaPagamentiAgenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.TimerProgressBar = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4.SuspendLayout()
        CType(Me.GrigliaMovimentiAgenti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxProvvigioniGruppo.SuspendLayout()
        CType(Me.GrigliaProvvigioniGruppo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GrigliaMovimentiAgenti)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.TipoProvvigione)
        Me.GroupBox4.Controls.Add(Me.PercentualeProvvigione)
        Me.GroupBox4.Controls.Add(Me.CancellaTutto)
        Me.GroupBox4.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox4.Controls.Add(Me.Inserisci)
        Me.GroupBox4.Controls.Add(Me.IndiceSelezione)
        Me.GroupBox4.Controls.Add(Me.Codice)
        Me.GroupBox4.Controls.Add(Me.Attivo)
        Me.GroupBox4.Controls.Add(Me.Agente)
        Me.GroupBox4.Controls.Add(Me.Griglia)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(678, 639)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        '
        'GrigliaMovimentiAgenti
        '
        Me.GrigliaMovimentiAgenti.AllowUserToAddRows = False
        Me.GrigliaMovimentiAgenti.AllowUserToDeleteRows = False
        Me.GrigliaMovimentiAgenti.AllowUserToResizeColumns = False
        Me.GrigliaMovimentiAgenti.AllowUserToResizeRows = False
        Me.GrigliaMovimentiAgenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.GrigliaMovimentiAgenti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaMovimentiAgenti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaMovimentiAgenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaMovimentiAgenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaMovimentiAgenti.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaMovimentiAgenti.Location = New System.Drawing.Point(61, 237)
        Me.GrigliaMovimentiAgenti.MultiSelect = False
        Me.GrigliaMovimentiAgenti.Name = "GrigliaMovimentiAgenti"
        Me.GrigliaMovimentiAgenti.RowHeadersVisible = False
        Me.GrigliaMovimentiAgenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaMovimentiAgenti.Size = New System.Drawing.Size(500, 227)
        Me.GrigliaMovimentiAgenti.TabIndex = 152
        Me.GrigliaMovimentiAgenti.TabStop = False
        Me.GrigliaMovimentiAgenti.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(674, 16)
        Me.Label1.TabIndex = 151
        Me.Label1.Text = "Inserimento / Modifica Agenti"
        '
        'TipoProvvigione
        '
        Me.TipoProvvigione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoProvvigione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoProvvigione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoProvvigione.FormattingEnabled = True
        Me.TipoProvvigione.Items.AddRange(New Object() {"", "Su fatturato", "Al saldo del documento"})
        Me.TipoProvvigione.Location = New System.Drawing.Point(344, 26)
        Me.TipoProvvigione.Name = "TipoProvvigione"
        Me.TipoProvvigione.Size = New System.Drawing.Size(171, 23)
        Me.TipoProvvigione.TabIndex = 145
        '
        'PercentualeProvvigione
        '
        Me.PercentualeProvvigione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeProvvigione.Location = New System.Drawing.Point(294, 26)
        Me.PercentualeProvvigione.MaxLength = 5
        Me.PercentualeProvvigione.Multiline = True
        Me.PercentualeProvvigione.Name = "PercentualeProvvigione"
        Me.PercentualeProvvigione.Size = New System.Drawing.Size(49, 23)
        Me.PercentualeProvvigione.TabIndex = 2
        Me.PercentualeProvvigione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CancellaTutto
        '
        Me.CancellaTutto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaTutto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaTutto.Image = CType(resources.GetObject("CancellaTutto.Image"), System.Drawing.Image)
        Me.CancellaTutto.Location = New System.Drawing.Point(571, 25)
        Me.CancellaTutto.Name = "CancellaTutto"
        Me.CancellaTutto.Size = New System.Drawing.Size(31, 25)
        Me.CancellaTutto.TabIndex = 5
        Me.CancellaTutto.TabStop = False
        Me.CancellaTutto.UseVisualStyleBackColor = True
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(430, 109)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 144
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'Inserisci
        '
        Me.Inserisci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Inserisci.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Inserisci.Location = New System.Drawing.Point(601, 25)
        Me.Inserisci.Name = "Inserisci"
        Me.Inserisci.Size = New System.Drawing.Size(76, 25)
        Me.Inserisci.TabIndex = 5
        Me.Inserisci.Text = "Inserisci"
        Me.Inserisci.UseVisualStyleBackColor = True
        '
        'IndiceSelezione
        '
        Me.IndiceSelezione.BackColor = System.Drawing.Color.White
        Me.IndiceSelezione.Location = New System.Drawing.Point(145, 97)
        Me.IndiceSelezione.Name = "IndiceSelezione"
        Me.IndiceSelezione.Size = New System.Drawing.Size(39, 21)
        Me.IndiceSelezione.TabIndex = 15
        Me.IndiceSelezione.Visible = False
        '
        'Codice
        '
        Me.Codice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Codice.Location = New System.Drawing.Point(2, 26)
        Me.Codice.MaxLength = 6
        Me.Codice.Multiline = True
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(58, 23)
        Me.Codice.TabIndex = 0
        '
        'Attivo
        '
        Me.Attivo.BackColor = System.Drawing.SystemColors.Control
        Me.Attivo.Checked = True
        Me.Attivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Attivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Attivo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Attivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Attivo.Location = New System.Drawing.Point(519, 29)
        Me.Attivo.Name = "Attivo"
        Me.Attivo.Size = New System.Drawing.Size(55, 18)
        Me.Attivo.TabIndex = 3
        Me.Attivo.TabStop = False
        Me.Attivo.Text = "Attivo"
        Me.Attivo.UseCompatibleTextRendering = True
        Me.Attivo.UseVisualStyleBackColor = False
        '
        'Agente
        '
        Me.Agente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agente.Location = New System.Drawing.Point(61, 26)
        Me.Agente.MaxLength = 40
        Me.Agente.Multiline = True
        Me.Agente.Name = "Agente"
        Me.Agente.Size = New System.Drawing.Size(232, 23)
        Me.Agente.TabIndex = 1
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 50)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(674, 586)
        Me.Griglia.TabIndex = 1
        Me.Griglia.TabStop = False
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'GroupBoxProvvigioniGruppo
        '
        Me.GroupBoxProvvigioniGruppo.Controls.Add(Me.IndiceProvvigioneGruppo)
        Me.GroupBoxProvvigioniGruppo.Controls.Add(Me.InserisciProvvigioneGruppo)
        Me.GroupBoxProvvigioniGruppo.Controls.Add(Me.PercentualeProvvigioneGruppo)
        Me.GroupBoxProvvigioniGruppo.Controls.Add(Me.GruppoProvvigione)
        Me.GroupBoxProvvigioniGruppo.Controls.Add(Me.GrigliaProvvigioniGruppo)
        Me.GroupBoxProvvigioniGruppo.Controls.Add(Me.Label18)
        Me.GroupBoxProvvigioniGruppo.Enabled = False
        Me.GroupBoxProvvigioniGruppo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxProvvigioniGruppo.Location = New System.Drawing.Point(684, 54)
        Me.GroupBoxProvvigioniGruppo.Name = "GroupBoxProvvigioniGruppo"
        Me.GroupBoxProvvigioniGruppo.Size = New System.Drawing.Size(330, 639)
        Me.GroupBoxProvvigioniGruppo.TabIndex = 262
        Me.GroupBoxProvvigioniGruppo.TabStop = False
        '
        'IndiceProvvigioneGruppo
        '
        Me.IndiceProvvigioneGruppo.BackColor = System.Drawing.Color.White
        Me.IndiceProvvigioneGruppo.Location = New System.Drawing.Point(44, 96)
        Me.IndiceProvvigioneGruppo.Name = "IndiceProvvigioneGruppo"
        Me.IndiceProvvigioneGruppo.Size = New System.Drawing.Size(39, 21)
        Me.IndiceProvvigioneGruppo.TabIndex = 155
        Me.IndiceProvvigioneGruppo.Visible = False
        '
        'InserisciProvvigioneGruppo
        '
        Me.InserisciProvvigioneGruppo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciProvvigioneGruppo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.InserisciProvvigioneGruppo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InserisciProvvigioneGruppo.Location = New System.Drawing.Point(251, 25)
        Me.InserisciProvvigioneGruppo.Name = "InserisciProvvigioneGruppo"
        Me.InserisciProvvigioneGruppo.Size = New System.Drawing.Size(78, 25)
        Me.InserisciProvvigioneGruppo.TabIndex = 154
        Me.InserisciProvvigioneGruppo.Text = "Inserisci"
        Me.InserisciProvvigioneGruppo.UseVisualStyleBackColor = True
        '
        'PercentualeProvvigioneGruppo
        '
        Me.PercentualeProvvigioneGruppo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeProvvigioneGruppo.Location = New System.Drawing.Point(202, 26)
        Me.PercentualeProvvigioneGruppo.MaxLength = 5
        Me.PercentualeProvvigioneGruppo.Multiline = True
        Me.PercentualeProvvigioneGruppo.Name = "PercentualeProvvigioneGruppo"
        Me.PercentualeProvvigioneGruppo.Size = New System.Drawing.Size(49, 23)
        Me.PercentualeProvvigioneGruppo.TabIndex = 153
        Me.PercentualeProvvigioneGruppo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GruppoProvvigione
        '
        Me.GruppoProvvigione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GruppoProvvigione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GruppoProvvigione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GruppoProvvigione.FormattingEnabled = True
        Me.GruppoProvvigione.IntegralHeight = False
        Me.GruppoProvvigione.Location = New System.Drawing.Point(2, 26)
        Me.GruppoProvvigione.Name = "GruppoProvvigione"
        Me.GruppoProvvigione.Size = New System.Drawing.Size(199, 23)
        Me.GruppoProvvigione.TabIndex = 152
        '
        'GrigliaProvvigioniGruppo
        '
        Me.GrigliaProvvigioniGruppo.AllowUserToAddRows = False
        Me.GrigliaProvvigioniGruppo.AllowUserToDeleteRows = False
        Me.GrigliaProvvigioniGruppo.AllowUserToResizeColumns = False
        Me.GrigliaProvvigioniGruppo.AllowUserToResizeRows = False
        Me.GrigliaProvvigioniGruppo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.GrigliaProvvigioniGruppo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaProvvigioniGruppo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaProvvigioniGruppo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaProvvigioniGruppo.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaProvvigioniGruppo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaProvvigioniGruppo.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaProvvigioniGruppo.Location = New System.Drawing.Point(2, 50)
        Me.GrigliaProvvigioniGruppo.MultiSelect = False
        Me.GrigliaProvvigioniGruppo.Name = "GrigliaProvvigioniGruppo"
        Me.GrigliaProvvigioniGruppo.RowHeadersVisible = False
        Me.GrigliaProvvigioniGruppo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaProvvigioniGruppo.Size = New System.Drawing.Size(326, 586)
        Me.GrigliaProvvigioniGruppo.TabIndex = 151
        Me.GrigliaProvvigioniGruppo.TabStop = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(2, 9)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(326, 16)
        Me.Label18.TabIndex = 150
        Me.Label18.Text = "Provvigioni per Categoria"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.RiallineaPagamentiAgenti})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1018, 50)
        Me.MenuStrip2.TabIndex = 284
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
        'RiallineaPagamentiAgenti
        '
        Me.RiallineaPagamentiAgenti.AutoSize = False
        Me.RiallineaPagamentiAgenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiallineaPagamentiAgenti.ForeColor = System.Drawing.Color.Black
        Me.RiallineaPagamentiAgenti.Image = CType(resources.GetObject("RiallineaPagamentiAgenti.Image"), System.Drawing.Image)
        Me.RiallineaPagamentiAgenti.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RiallineaPagamentiAgenti.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RiallineaPagamentiAgenti.Name = "RiallineaPagamentiAgenti"
        Me.RiallineaPagamentiAgenti.Size = New System.Drawing.Size(230, 50)
        Me.RiallineaPagamentiAgenti.Text = "Riallinea provvigioni maturare agenti ..."
        Me.RiallineaPagamentiAgenti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RiallineaPagamentiAgenti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 298
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(642, 2)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(312, 43)
        Me.LabelMenuTitolo.TabIndex = 301
        Me.LabelMenuTitolo.Text = "» tabella agenti ..."
        '
        'TimerProgressBar
        '
        Me.TimerProgressBar.Interval = 1000
        '
        'F_TabellaAgenti
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1018, 696)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBoxProvvigioniGruppo)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "F_TabellaAgenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabella Agenti"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.GrigliaMovimentiAgenti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxProvvigioniGruppo.ResumeLayout(False)
        Me.GroupBoxProvvigioniGruppo.PerformLayout()
        CType(Me.GrigliaProvvigioniGruppo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PercentualeProvvigione As System.Windows.Forms.TextBox
    Friend WithEvents CancellaTutto As System.Windows.Forms.Button
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents Inserisci As System.Windows.Forms.Button
    Friend WithEvents IndiceSelezione As System.Windows.Forms.TextBox
    Friend WithEvents Codice As System.Windows.Forms.TextBox
    Friend WithEvents Attivo As System.Windows.Forms.CheckBox
    Friend WithEvents Agente As System.Windows.Forms.TextBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents TipoProvvigione As System.Windows.Forms.ComboBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents GroupBoxProvvigioniGruppo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GrigliaProvvigioniGruppo As System.Windows.Forms.DataGridView
    Friend WithEvents GruppoProvvigione As System.Windows.Forms.ComboBox
    Friend WithEvents InserisciProvvigioneGruppo As System.Windows.Forms.Button
    Friend WithEvents PercentualeProvvigioneGruppo As System.Windows.Forms.TextBox
    Friend WithEvents IndiceProvvigioneGruppo As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents RiallineaPagamentiAgenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrigliaMovimentiAgenti As System.Windows.Forms.DataGridView
    Friend WithEvents TimerProgressBar As System.Windows.Forms.Timer
End Class
