<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_ElencoAutomezziAziendali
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
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_ElencoAutomezziAziendali))
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Indice = New System.Windows.Forms.TextBox()
    Me.Griglia = New System.Windows.Forms.DataGridView()
    Me.GroupBox6 = New System.Windows.Forms.GroupBox()
    Me.GroupBox9 = New System.Windows.Forms.GroupBox()
    Me.CopriScadenzaRevisione = New System.Windows.Forms.Panel()
    Me.AbilitaScadenzaRevisione = New System.Windows.Forms.CheckBox()
    Me.ScadenzaRevisione = New System.Windows.Forms.DateTimePicker()
    Me.GroupBox8 = New System.Windows.Forms.GroupBox()
    Me.CopriScadenzaBollo = New System.Windows.Forms.Panel()
    Me.AbilitaScadenzaBollo = New System.Windows.Forms.CheckBox()
    Me.ScadenzaBollo = New System.Windows.Forms.DateTimePicker()
    Me.GroupBox7 = New System.Windows.Forms.GroupBox()
    Me.CopriScadenzaAssicurazione = New System.Windows.Forms.Panel()
    Me.AbilitaScadenzaAssicurazione = New System.Windows.Forms.CheckBox()
    Me.ScadenzaAssicurazione = New System.Windows.Forms.DateTimePicker()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.Tutti = New System.Windows.Forms.RadioButton()
    Me.SoloAttivi = New System.Windows.Forms.RadioButton()
    Me.SoloNonAttivi = New System.Windows.Forms.RadioButton()
    Me.GroupBox5 = New System.Windows.Forms.GroupBox()
    Me.Tipologia = New System.Windows.Forms.ComboBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.GrigliaRiepilogo = New System.Windows.Forms.DataGridView()
    Me.GroupBox4 = New System.Windows.Forms.GroupBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
    Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
    Me.LabelMenuTitolo = New System.Windows.Forms.Label()
    Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
    Me.GroupBox1.SuspendLayout()
    CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox6.SuspendLayout()
    Me.GroupBox9.SuspendLayout()
    Me.GroupBox8.SuspendLayout()
    Me.GroupBox7.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.GroupBox5.SuspendLayout()
    CType(Me.GrigliaRiepilogo, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.GroupBox4.SuspendLayout()
    Me.MenuStrip2.SuspendLayout()
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.Indice)
    Me.GroupBox1.Controls.Add(Me.Griglia)
    Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
    Me.GroupBox1.Location = New System.Drawing.Point(4, 178)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(539, 504)
    Me.GroupBox1.TabIndex = 263
    Me.GroupBox1.TabStop = False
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
    Me.Label2.Size = New System.Drawing.Size(535, 16)
    Me.Label2.TabIndex = 280
    Me.Label2.Text = "Automezzi Aziendali"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Indice
    '
    Me.Indice.BackColor = System.Drawing.SystemColors.Info
    Me.Indice.Location = New System.Drawing.Point(71, 138)
    Me.Indice.Name = "Indice"
    Me.Indice.Size = New System.Drawing.Size(39, 21)
    Me.Indice.TabIndex = 148
    Me.Indice.Visible = False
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
    Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
    Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
    DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.Griglia.DefaultCellStyle = DataGridViewCellStyle1
    Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.Griglia.Location = New System.Drawing.Point(2, 26)
    Me.Griglia.MultiSelect = False
    Me.Griglia.Name = "Griglia"
    Me.Griglia.RowHeadersVisible = False
    Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.Griglia.Size = New System.Drawing.Size(535, 475)
    Me.Griglia.TabIndex = 147
    Me.Griglia.TabStop = False
    '
    'GroupBox6
    '
    Me.GroupBox6.Controls.Add(Me.GroupBox9)
    Me.GroupBox6.Controls.Add(Me.GroupBox8)
    Me.GroupBox6.Controls.Add(Me.GroupBox7)
    Me.GroupBox6.Controls.Add(Me.GroupBox3)
    Me.GroupBox6.Controls.Add(Me.GroupBox5)
    Me.GroupBox6.Controls.Add(Me.Label7)
    Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox6.Location = New System.Drawing.Point(4, 54)
    Me.GroupBox6.Name = "GroupBox6"
    Me.GroupBox6.Size = New System.Drawing.Size(539, 126)
    Me.GroupBox6.TabIndex = 265
    Me.GroupBox6.TabStop = False
    '
    'GroupBox9
    '
    Me.GroupBox9.Controls.Add(Me.CopriScadenzaRevisione)
    Me.GroupBox9.Controls.Add(Me.AbilitaScadenzaRevisione)
    Me.GroupBox9.Controls.Add(Me.ScadenzaRevisione)
    Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.GroupBox9.Location = New System.Drawing.Point(144, 77)
    Me.GroupBox9.Name = "GroupBox9"
    Me.GroupBox9.Size = New System.Drawing.Size(190, 44)
    Me.GroupBox9.TabIndex = 270
    Me.GroupBox9.TabStop = False
    Me.GroupBox9.Text = "Revisione"
    '
    'CopriScadenzaRevisione
    '
    Me.CopriScadenzaRevisione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CopriScadenzaRevisione.BackColor = System.Drawing.Color.White
    Me.CopriScadenzaRevisione.Location = New System.Drawing.Point(26, 19)
    Me.CopriScadenzaRevisione.Name = "CopriScadenzaRevisione"
    Me.CopriScadenzaRevisione.Size = New System.Drawing.Size(155, 15)
    Me.CopriScadenzaRevisione.TabIndex = 282
    '
    'AbilitaScadenzaRevisione
    '
    Me.AbilitaScadenzaRevisione.AutoSize = True
    Me.AbilitaScadenzaRevisione.Cursor = System.Windows.Forms.Cursors.Hand
    Me.AbilitaScadenzaRevisione.Location = New System.Drawing.Point(6, 20)
    Me.AbilitaScadenzaRevisione.Name = "AbilitaScadenzaRevisione"
    Me.AbilitaScadenzaRevisione.Size = New System.Drawing.Size(15, 14)
    Me.AbilitaScadenzaRevisione.TabIndex = 279
    Me.AbilitaScadenzaRevisione.UseVisualStyleBackColor = True
    '
    'ScadenzaRevisione
    '
    Me.ScadenzaRevisione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ScadenzaRevisione.CustomFormat = "MMMM    yyyy"
    Me.ScadenzaRevisione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ScadenzaRevisione.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.ScadenzaRevisione.Location = New System.Drawing.Point(23, 16)
    Me.ScadenzaRevisione.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
    Me.ScadenzaRevisione.MinDate = New Date(1990, 1, 1, 0, 0, 0, 0)
    Me.ScadenzaRevisione.Name = "ScadenzaRevisione"
    Me.ScadenzaRevisione.ShowUpDown = True
    Me.ScadenzaRevisione.Size = New System.Drawing.Size(161, 21)
    Me.ScadenzaRevisione.TabIndex = 278
    Me.ScadenzaRevisione.TabStop = False
    Me.ScadenzaRevisione.Value = New Date(2016, 11, 2, 15, 55, 0, 0)
    '
    'GroupBox8
    '
    Me.GroupBox8.Controls.Add(Me.CopriScadenzaBollo)
    Me.GroupBox8.Controls.Add(Me.AbilitaScadenzaBollo)
    Me.GroupBox8.Controls.Add(Me.ScadenzaBollo)
    Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.GroupBox8.Location = New System.Drawing.Point(144, 28)
    Me.GroupBox8.Name = "GroupBox8"
    Me.GroupBox8.Size = New System.Drawing.Size(190, 44)
    Me.GroupBox8.TabIndex = 269
    Me.GroupBox8.TabStop = False
    Me.GroupBox8.Text = "Bollo"
    '
    'CopriScadenzaBollo
    '
    Me.CopriScadenzaBollo.BackColor = System.Drawing.Color.White
    Me.CopriScadenzaBollo.Location = New System.Drawing.Point(27, 19)
    Me.CopriScadenzaBollo.Name = "CopriScadenzaBollo"
    Me.CopriScadenzaBollo.Size = New System.Drawing.Size(154, 15)
    Me.CopriScadenzaBollo.TabIndex = 281
    '
    'AbilitaScadenzaBollo
    '
    Me.AbilitaScadenzaBollo.AutoSize = True
    Me.AbilitaScadenzaBollo.Cursor = System.Windows.Forms.Cursors.Hand
    Me.AbilitaScadenzaBollo.Location = New System.Drawing.Point(6, 20)
    Me.AbilitaScadenzaBollo.Name = "AbilitaScadenzaBollo"
    Me.AbilitaScadenzaBollo.Size = New System.Drawing.Size(15, 14)
    Me.AbilitaScadenzaBollo.TabIndex = 278
    Me.AbilitaScadenzaBollo.UseVisualStyleBackColor = True
    '
    'ScadenzaBollo
    '
    Me.ScadenzaBollo.CustomFormat = "MMMM    yyyy"
    Me.ScadenzaBollo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ScadenzaBollo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.ScadenzaBollo.Location = New System.Drawing.Point(23, 16)
    Me.ScadenzaBollo.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
    Me.ScadenzaBollo.MinDate = New Date(1990, 1, 1, 0, 0, 0, 0)
    Me.ScadenzaBollo.Name = "ScadenzaBollo"
    Me.ScadenzaBollo.ShowUpDown = True
    Me.ScadenzaBollo.Size = New System.Drawing.Size(161, 21)
    Me.ScadenzaBollo.TabIndex = 277
    Me.ScadenzaBollo.TabStop = False
    Me.ScadenzaBollo.Value = New Date(2016, 3, 2, 15, 55, 0, 0)
    '
    'GroupBox7
    '
    Me.GroupBox7.Controls.Add(Me.CopriScadenzaAssicurazione)
    Me.GroupBox7.Controls.Add(Me.AbilitaScadenzaAssicurazione)
    Me.GroupBox7.Controls.Add(Me.ScadenzaAssicurazione)
    Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.GroupBox7.Location = New System.Drawing.Point(340, 77)
    Me.GroupBox7.Name = "GroupBox7"
    Me.GroupBox7.Size = New System.Drawing.Size(195, 44)
    Me.GroupBox7.TabIndex = 268
    Me.GroupBox7.TabStop = False
    Me.GroupBox7.Text = "Assicurazione"
    '
    'CopriScadenzaAssicurazione
    '
    Me.CopriScadenzaAssicurazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CopriScadenzaAssicurazione.BackColor = System.Drawing.Color.White
    Me.CopriScadenzaAssicurazione.Location = New System.Drawing.Point(25, 19)
    Me.CopriScadenzaAssicurazione.Name = "CopriScadenzaAssicurazione"
    Me.CopriScadenzaAssicurazione.Size = New System.Drawing.Size(161, 15)
    Me.CopriScadenzaAssicurazione.TabIndex = 280
    '
    'AbilitaScadenzaAssicurazione
    '
    Me.AbilitaScadenzaAssicurazione.AutoSize = True
    Me.AbilitaScadenzaAssicurazione.Cursor = System.Windows.Forms.Cursors.Hand
    Me.AbilitaScadenzaAssicurazione.Location = New System.Drawing.Point(6, 20)
    Me.AbilitaScadenzaAssicurazione.Name = "AbilitaScadenzaAssicurazione"
    Me.AbilitaScadenzaAssicurazione.Size = New System.Drawing.Size(15, 14)
    Me.AbilitaScadenzaAssicurazione.TabIndex = 279
    Me.AbilitaScadenzaAssicurazione.UseVisualStyleBackColor = True
    '
    'ScadenzaAssicurazione
    '
    Me.ScadenzaAssicurazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ScadenzaAssicurazione.CustomFormat = "MMMM    yyyy"
    Me.ScadenzaAssicurazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ScadenzaAssicurazione.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.ScadenzaAssicurazione.Location = New System.Drawing.Point(23, 16)
    Me.ScadenzaAssicurazione.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
    Me.ScadenzaAssicurazione.MinDate = New Date(1990, 1, 1, 0, 0, 0, 0)
    Me.ScadenzaAssicurazione.Name = "ScadenzaAssicurazione"
    Me.ScadenzaAssicurazione.ShowUpDown = True
    Me.ScadenzaAssicurazione.Size = New System.Drawing.Size(165, 21)
    Me.ScadenzaAssicurazione.TabIndex = 276
    Me.ScadenzaAssicurazione.TabStop = False
    Me.ScadenzaAssicurazione.Value = New Date(2016, 11, 2, 15, 55, 0, 0)
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.Tutti)
    Me.GroupBox3.Controls.Add(Me.SoloAttivi)
    Me.GroupBox3.Controls.Add(Me.SoloNonAttivi)
    Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.GroupBox3.Location = New System.Drawing.Point(5, 28)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(133, 93)
    Me.GroupBox3.TabIndex = 267
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Stato"
    '
    'Tutti
    '
    Me.Tutti.AutoSize = True
    Me.Tutti.Checked = True
    Me.Tutti.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Tutti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Tutti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.Tutti.Location = New System.Drawing.Point(10, 19)
    Me.Tutti.Name = "Tutti"
    Me.Tutti.Size = New System.Drawing.Size(49, 19)
    Me.Tutti.TabIndex = 149
    Me.Tutti.TabStop = True
    Me.Tutti.Text = "Tutti"
    Me.Tutti.UseVisualStyleBackColor = True
    '
    'SoloAttivi
    '
    Me.SoloAttivi.AutoSize = True
    Me.SoloAttivi.Cursor = System.Windows.Forms.Cursors.Hand
    Me.SoloAttivi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SoloAttivi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.SoloAttivi.Location = New System.Drawing.Point(10, 40)
    Me.SoloAttivi.Name = "SoloAttivi"
    Me.SoloAttivi.Size = New System.Drawing.Size(76, 19)
    Me.SoloAttivi.TabIndex = 150
    Me.SoloAttivi.TabStop = True
    Me.SoloAttivi.Text = "Solo Attivi"
    Me.SoloAttivi.UseVisualStyleBackColor = True
    '
    'SoloNonAttivi
    '
    Me.SoloNonAttivi.AutoSize = True
    Me.SoloNonAttivi.Cursor = System.Windows.Forms.Cursors.Hand
    Me.SoloNonAttivi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SoloNonAttivi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.SoloNonAttivi.Location = New System.Drawing.Point(10, 62)
    Me.SoloNonAttivi.Name = "SoloNonAttivi"
    Me.SoloNonAttivi.Size = New System.Drawing.Size(100, 19)
    Me.SoloNonAttivi.TabIndex = 151
    Me.SoloNonAttivi.TabStop = True
    Me.SoloNonAttivi.Text = "Solo non Attivi"
    Me.SoloNonAttivi.UseVisualStyleBackColor = True
    '
    'GroupBox5
    '
    Me.GroupBox5.Controls.Add(Me.Tipologia)
    Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.GroupBox5.Location = New System.Drawing.Point(340, 28)
    Me.GroupBox5.Name = "GroupBox5"
    Me.GroupBox5.Size = New System.Drawing.Size(190, 46)
    Me.GroupBox5.TabIndex = 5
    Me.GroupBox5.TabStop = False
    Me.GroupBox5.Text = "Tipologia"
    '
    'Tipologia
    '
    Me.Tipologia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Tipologia.Cursor = System.Windows.Forms.Cursors.Hand
    Me.Tipologia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.Tipologia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Tipologia.FormattingEnabled = True
    Me.Tipologia.IntegralHeight = False
    Me.Tipologia.Location = New System.Drawing.Point(6, 16)
    Me.Tipologia.MaxLength = 255
    Me.Tipologia.Name = "Tipologia"
    Me.Tipologia.Size = New System.Drawing.Size(178, 23)
    Me.Tipologia.TabIndex = 0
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
    Me.Label7.Size = New System.Drawing.Size(535, 16)
    Me.Label7.TabIndex = 148
    Me.Label7.Text = "Filtri di Ricerca"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'GrigliaRiepilogo
    '
    Me.GrigliaRiepilogo.AllowUserToAddRows = False
    Me.GrigliaRiepilogo.AllowUserToDeleteRows = False
    Me.GrigliaRiepilogo.AllowUserToResizeColumns = False
    Me.GrigliaRiepilogo.AllowUserToResizeRows = False
    Me.GrigliaRiepilogo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GrigliaRiepilogo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
    Me.GrigliaRiepilogo.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.GrigliaRiepilogo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.GrigliaRiepilogo.DefaultCellStyle = DataGridViewCellStyle2
    Me.GrigliaRiepilogo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.GrigliaRiepilogo.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.GrigliaRiepilogo.Location = New System.Drawing.Point(2, 26)
    Me.GrigliaRiepilogo.Name = "GrigliaRiepilogo"
    Me.GrigliaRiepilogo.RowHeadersVisible = False
    Me.GrigliaRiepilogo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.GrigliaRiepilogo.Size = New System.Drawing.Size(708, 599)
    Me.GrigliaRiepilogo.TabIndex = 278
    Me.GrigliaRiepilogo.TabStop = False
    '
    'GroupBox4
    '
    Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox4.Controls.Add(Me.Label3)
    Me.GroupBox4.Controls.Add(Me.Label1)
    Me.GroupBox4.Controls.Add(Me.GrigliaRiepilogo)
    Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
    Me.GroupBox4.Location = New System.Drawing.Point(548, 54)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(712, 628)
    Me.GroupBox4.TabIndex = 279
    Me.GroupBox4.TabStop = False
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
    Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.Color.Gray
    Me.Label3.Location = New System.Drawing.Point(161, 10)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(173, 14)
    Me.Label3.TabIndex = 282
    Me.Label3.Text = "(raggruppati per tipologia ed anno)"
    '
    'Label1
    '
    Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
    Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Gray
    Me.Label1.Location = New System.Drawing.Point(2, 9)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(708, 16)
    Me.Label1.TabIndex = 279
    Me.Label1.Text = "Riepilogo Costi Automezzo"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'MenuStrip2
    '
    Me.MenuStrip2.AutoSize = False
    Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
    Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
    Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi})
    Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
    Me.MenuStrip2.Name = "MenuStrip2"
    Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
    Me.MenuStrip2.TabIndex = 282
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
    'LabelMenuTitolo
    '
    Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.LabelMenuTitolo.AutoSize = True
    Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
    Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.LabelMenuTitolo.Location = New System.Drawing.Point(666, 3)
    Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
    Me.LabelMenuTitolo.Size = New System.Drawing.Size(536, 43)
    Me.LabelMenuTitolo.TabIndex = 293
    Me.LabelMenuTitolo.Text = "» elenco automezzi aziendali ..."
    '
    'ProgressBarMenu
    '
    Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
    Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
    Me.ProgressBarMenu.Name = "ProgressBarMenu"
    Me.ProgressBarMenu.Size = New System.Drawing.Size(1266, 6)
    Me.ProgressBarMenu.TabIndex = 294
    '
    'F_ElencoAutomezziAziendali
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ClientSize = New System.Drawing.Size(1264, 686)
    Me.Controls.Add(Me.ProgressBarMenu)
    Me.Controls.Add(Me.LabelMenuTitolo)
    Me.Controls.Add(Me.MenuStrip2)
    Me.Controls.Add(Me.GroupBox4)
    Me.Controls.Add(Me.GroupBox6)
    Me.Controls.Add(Me.GroupBox1)
    Me.MinimumSize = New System.Drawing.Size(1280, 725)
    Me.Name = "F_ElencoAutomezziAziendali"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Elenco Automezzi Aziendali"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox6.ResumeLayout(False)
    Me.GroupBox9.ResumeLayout(False)
    Me.GroupBox9.PerformLayout()
    Me.GroupBox8.ResumeLayout(False)
    Me.GroupBox8.PerformLayout()
    Me.GroupBox7.ResumeLayout(False)
    Me.GroupBox7.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.GroupBox5.ResumeLayout(False)
    CType(Me.GrigliaRiepilogo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    Me.MenuStrip2.ResumeLayout(False)
    Me.MenuStrip2.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Indice As System.Windows.Forms.TextBox
  Friend WithEvents Griglia As System.Windows.Forms.DataGridView
  Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents SoloNonAttivi As System.Windows.Forms.RadioButton
  Friend WithEvents SoloAttivi As System.Windows.Forms.RadioButton
  Friend WithEvents Tutti As System.Windows.Forms.RadioButton
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
  Friend WithEvents Tipologia As System.Windows.Forms.ComboBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents GrigliaRiepilogo As System.Windows.Forms.DataGridView
  Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
  Friend WithEvents CopriScadenzaRevisione As System.Windows.Forms.Panel
  Friend WithEvents AbilitaScadenzaRevisione As System.Windows.Forms.CheckBox
  Friend WithEvents ScadenzaRevisione As System.Windows.Forms.DateTimePicker
  Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
  Friend WithEvents CopriScadenzaBollo As System.Windows.Forms.Panel
  Friend WithEvents AbilitaScadenzaBollo As System.Windows.Forms.CheckBox
  Friend WithEvents ScadenzaBollo As System.Windows.Forms.DateTimePicker
  Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
  Friend WithEvents CopriScadenzaAssicurazione As System.Windows.Forms.Panel
  Friend WithEvents AbilitaScadenzaAssicurazione As System.Windows.Forms.CheckBox
  Friend WithEvents ScadenzaAssicurazione As System.Windows.Forms.DateTimePicker
  Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
  Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
  Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
End Class
