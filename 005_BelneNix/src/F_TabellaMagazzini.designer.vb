Partial Class F_TabellaMagazzini
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_TabellaMagazzini))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CodiceMagazzino20 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino20 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino20 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino19 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino19 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino19 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino18 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino18 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino18 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino17 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino17 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino17 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino16 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino16 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino16 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino15 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino15 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino15 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino14 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino14 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino14 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino13 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino13 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino13 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino12 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino12 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino12 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino11 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino11 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino11 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino10 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino10 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino10 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino09 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino09 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino09 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino08 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino08 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino08 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino07 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino07 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino07 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino06 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino06 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino06 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino05 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino05 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino05 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino04 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino04 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino04 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino03 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino03 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino03 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino02 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino02 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino02 = New System.Windows.Forms.TextBox()
        Me.CodiceMagazzino01 = New System.Windows.Forms.TextBox()
        Me.AttivoMagazzino01 = New System.Windows.Forms.CheckBox()
        Me.DescrizioneMagazzino01 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Predefinito20 = New System.Windows.Forms.RadioButton()
        Me.Predefinito19 = New System.Windows.Forms.RadioButton()
        Me.Predefinito18 = New System.Windows.Forms.RadioButton()
        Me.Predefinito17 = New System.Windows.Forms.RadioButton()
        Me.Predefinito16 = New System.Windows.Forms.RadioButton()
        Me.Predefinito15 = New System.Windows.Forms.RadioButton()
        Me.Predefinito14 = New System.Windows.Forms.RadioButton()
        Me.Predefinito13 = New System.Windows.Forms.RadioButton()
        Me.Predefinito12 = New System.Windows.Forms.RadioButton()
        Me.Predefinito11 = New System.Windows.Forms.RadioButton()
        Me.Predefinito10 = New System.Windows.Forms.RadioButton()
        Me.Predefinito9 = New System.Windows.Forms.RadioButton()
        Me.Predefinito8 = New System.Windows.Forms.RadioButton()
        Me.Predefinito7 = New System.Windows.Forms.RadioButton()
        Me.Predefinito6 = New System.Windows.Forms.RadioButton()
        Me.Predefinito5 = New System.Windows.Forms.RadioButton()
        Me.Predefinito4 = New System.Windows.Forms.RadioButton()
        Me.Predefinito3 = New System.Windows.Forms.RadioButton()
        Me.Predefinito2 = New System.Windows.Forms.RadioButton()
        Me.Predefinito1 = New System.Windows.Forms.RadioButton()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Salva = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino20)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino20)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino20)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino19)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino19)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino19)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino18)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino18)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino18)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino17)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino17)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino17)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino16)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino16)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino16)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino15)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino15)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino15)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino14)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino14)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino14)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino13)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino13)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino13)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino12)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino12)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino12)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino11)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino11)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino11)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino10)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino10)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino10)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino09)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino09)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino09)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino08)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino08)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino08)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino07)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino07)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino07)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino06)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino06)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino06)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino05)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino05)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino05)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino04)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino04)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino04)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino03)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino03)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino03)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino02)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino02)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino02)
        Me.GroupBox4.Controls.Add(Me.CodiceMagazzino01)
        Me.GroupBox4.Controls.Add(Me.AttivoMagazzino01)
        Me.GroupBox4.Controls.Add(Me.DescrizioneMagazzino01)
        Me.GroupBox4.Controls.Add(Me.GroupBox1)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(485, 489)
        Me.GroupBox4.TabIndex = 170
        Me.GroupBox4.TabStop = False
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
        Me.Label1.Size = New System.Drawing.Size(481, 16)
        Me.Label1.TabIndex = 152
        Me.Label1.Text = "Attivazione / Modifica Magazzini"
        '
        'CodiceMagazzino20
        '
        Me.CodiceMagazzino20.Enabled = False
        Me.CodiceMagazzino20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino20.Location = New System.Drawing.Point(2, 464)
        Me.CodiceMagazzino20.MaxLength = 255
        Me.CodiceMagazzino20.Name = "CodiceMagazzino20"
        Me.CodiceMagazzino20.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino20.TabIndex = 58
        Me.CodiceMagazzino20.Text = "20"
        '
        'AttivoMagazzino20
        '
        Me.AttivoMagazzino20.AutoSize = True
        Me.AttivoMagazzino20.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino20.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino20.Location = New System.Drawing.Point(319, 466)
        Me.AttivoMagazzino20.Name = "AttivoMagazzino20"
        Me.AttivoMagazzino20.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino20.TabIndex = 60
        Me.AttivoMagazzino20.TabStop = False
        Me.AttivoMagazzino20.Text = "Attivo"
        Me.AttivoMagazzino20.UseCompatibleTextRendering = True
        Me.AttivoMagazzino20.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino20
        '
        Me.DescrizioneMagazzino20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino20.Location = New System.Drawing.Point(57, 464)
        Me.DescrizioneMagazzino20.MaxLength = 255
        Me.DescrizioneMagazzino20.Name = "DescrizioneMagazzino20"
        Me.DescrizioneMagazzino20.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino20.TabIndex = 19
        '
        'CodiceMagazzino19
        '
        Me.CodiceMagazzino19.Enabled = False
        Me.CodiceMagazzino19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino19.Location = New System.Drawing.Point(2, 441)
        Me.CodiceMagazzino19.MaxLength = 255
        Me.CodiceMagazzino19.Name = "CodiceMagazzino19"
        Me.CodiceMagazzino19.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino19.TabIndex = 55
        Me.CodiceMagazzino19.Text = "19"
        '
        'AttivoMagazzino19
        '
        Me.AttivoMagazzino19.AutoSize = True
        Me.AttivoMagazzino19.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino19.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino19.Location = New System.Drawing.Point(319, 443)
        Me.AttivoMagazzino19.Name = "AttivoMagazzino19"
        Me.AttivoMagazzino19.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino19.TabIndex = 57
        Me.AttivoMagazzino19.TabStop = False
        Me.AttivoMagazzino19.Text = "Attivo"
        Me.AttivoMagazzino19.UseCompatibleTextRendering = True
        Me.AttivoMagazzino19.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino19
        '
        Me.DescrizioneMagazzino19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino19.Location = New System.Drawing.Point(57, 441)
        Me.DescrizioneMagazzino19.MaxLength = 255
        Me.DescrizioneMagazzino19.Name = "DescrizioneMagazzino19"
        Me.DescrizioneMagazzino19.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino19.TabIndex = 18
        '
        'CodiceMagazzino18
        '
        Me.CodiceMagazzino18.Enabled = False
        Me.CodiceMagazzino18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino18.Location = New System.Drawing.Point(2, 418)
        Me.CodiceMagazzino18.MaxLength = 255
        Me.CodiceMagazzino18.Name = "CodiceMagazzino18"
        Me.CodiceMagazzino18.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino18.TabIndex = 52
        Me.CodiceMagazzino18.Text = "18"
        '
        'AttivoMagazzino18
        '
        Me.AttivoMagazzino18.AutoSize = True
        Me.AttivoMagazzino18.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino18.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino18.Location = New System.Drawing.Point(319, 420)
        Me.AttivoMagazzino18.Name = "AttivoMagazzino18"
        Me.AttivoMagazzino18.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino18.TabIndex = 54
        Me.AttivoMagazzino18.TabStop = False
        Me.AttivoMagazzino18.Text = "Attivo"
        Me.AttivoMagazzino18.UseCompatibleTextRendering = True
        Me.AttivoMagazzino18.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino18
        '
        Me.DescrizioneMagazzino18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino18.Location = New System.Drawing.Point(57, 418)
        Me.DescrizioneMagazzino18.MaxLength = 255
        Me.DescrizioneMagazzino18.Name = "DescrizioneMagazzino18"
        Me.DescrizioneMagazzino18.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino18.TabIndex = 17
        '
        'CodiceMagazzino17
        '
        Me.CodiceMagazzino17.Enabled = False
        Me.CodiceMagazzino17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino17.Location = New System.Drawing.Point(2, 395)
        Me.CodiceMagazzino17.MaxLength = 255
        Me.CodiceMagazzino17.Name = "CodiceMagazzino17"
        Me.CodiceMagazzino17.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino17.TabIndex = 49
        Me.CodiceMagazzino17.Text = "17"
        '
        'AttivoMagazzino17
        '
        Me.AttivoMagazzino17.AutoSize = True
        Me.AttivoMagazzino17.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino17.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino17.Location = New System.Drawing.Point(319, 397)
        Me.AttivoMagazzino17.Name = "AttivoMagazzino17"
        Me.AttivoMagazzino17.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino17.TabIndex = 51
        Me.AttivoMagazzino17.TabStop = False
        Me.AttivoMagazzino17.Text = "Attivo"
        Me.AttivoMagazzino17.UseCompatibleTextRendering = True
        Me.AttivoMagazzino17.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino17
        '
        Me.DescrizioneMagazzino17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino17.Location = New System.Drawing.Point(57, 395)
        Me.DescrizioneMagazzino17.MaxLength = 255
        Me.DescrizioneMagazzino17.Name = "DescrizioneMagazzino17"
        Me.DescrizioneMagazzino17.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino17.TabIndex = 16
        '
        'CodiceMagazzino16
        '
        Me.CodiceMagazzino16.Enabled = False
        Me.CodiceMagazzino16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino16.Location = New System.Drawing.Point(2, 372)
        Me.CodiceMagazzino16.MaxLength = 255
        Me.CodiceMagazzino16.Name = "CodiceMagazzino16"
        Me.CodiceMagazzino16.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino16.TabIndex = 46
        Me.CodiceMagazzino16.Text = "16"
        '
        'AttivoMagazzino16
        '
        Me.AttivoMagazzino16.AutoSize = True
        Me.AttivoMagazzino16.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino16.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino16.Location = New System.Drawing.Point(319, 374)
        Me.AttivoMagazzino16.Name = "AttivoMagazzino16"
        Me.AttivoMagazzino16.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino16.TabIndex = 48
        Me.AttivoMagazzino16.TabStop = False
        Me.AttivoMagazzino16.Text = "Attivo"
        Me.AttivoMagazzino16.UseCompatibleTextRendering = True
        Me.AttivoMagazzino16.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino16
        '
        Me.DescrizioneMagazzino16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino16.Location = New System.Drawing.Point(57, 372)
        Me.DescrizioneMagazzino16.MaxLength = 255
        Me.DescrizioneMagazzino16.Name = "DescrizioneMagazzino16"
        Me.DescrizioneMagazzino16.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino16.TabIndex = 15
        '
        'CodiceMagazzino15
        '
        Me.CodiceMagazzino15.Enabled = False
        Me.CodiceMagazzino15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino15.Location = New System.Drawing.Point(2, 349)
        Me.CodiceMagazzino15.MaxLength = 255
        Me.CodiceMagazzino15.Name = "CodiceMagazzino15"
        Me.CodiceMagazzino15.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino15.TabIndex = 43
        Me.CodiceMagazzino15.Text = "15"
        '
        'AttivoMagazzino15
        '
        Me.AttivoMagazzino15.AutoSize = True
        Me.AttivoMagazzino15.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino15.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino15.Location = New System.Drawing.Point(319, 351)
        Me.AttivoMagazzino15.Name = "AttivoMagazzino15"
        Me.AttivoMagazzino15.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino15.TabIndex = 45
        Me.AttivoMagazzino15.TabStop = False
        Me.AttivoMagazzino15.Text = "Attivo"
        Me.AttivoMagazzino15.UseCompatibleTextRendering = True
        Me.AttivoMagazzino15.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino15
        '
        Me.DescrizioneMagazzino15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino15.Location = New System.Drawing.Point(57, 349)
        Me.DescrizioneMagazzino15.MaxLength = 255
        Me.DescrizioneMagazzino15.Name = "DescrizioneMagazzino15"
        Me.DescrizioneMagazzino15.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino15.TabIndex = 14
        '
        'CodiceMagazzino14
        '
        Me.CodiceMagazzino14.Enabled = False
        Me.CodiceMagazzino14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino14.Location = New System.Drawing.Point(2, 326)
        Me.CodiceMagazzino14.MaxLength = 255
        Me.CodiceMagazzino14.Name = "CodiceMagazzino14"
        Me.CodiceMagazzino14.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino14.TabIndex = 40
        Me.CodiceMagazzino14.Text = "14"
        '
        'AttivoMagazzino14
        '
        Me.AttivoMagazzino14.AutoSize = True
        Me.AttivoMagazzino14.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino14.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino14.Location = New System.Drawing.Point(319, 328)
        Me.AttivoMagazzino14.Name = "AttivoMagazzino14"
        Me.AttivoMagazzino14.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino14.TabIndex = 42
        Me.AttivoMagazzino14.TabStop = False
        Me.AttivoMagazzino14.Text = "Attivo"
        Me.AttivoMagazzino14.UseCompatibleTextRendering = True
        Me.AttivoMagazzino14.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino14
        '
        Me.DescrizioneMagazzino14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino14.Location = New System.Drawing.Point(57, 326)
        Me.DescrizioneMagazzino14.MaxLength = 255
        Me.DescrizioneMagazzino14.Name = "DescrizioneMagazzino14"
        Me.DescrizioneMagazzino14.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino14.TabIndex = 13
        '
        'CodiceMagazzino13
        '
        Me.CodiceMagazzino13.Enabled = False
        Me.CodiceMagazzino13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino13.Location = New System.Drawing.Point(2, 303)
        Me.CodiceMagazzino13.MaxLength = 255
        Me.CodiceMagazzino13.Name = "CodiceMagazzino13"
        Me.CodiceMagazzino13.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino13.TabIndex = 37
        Me.CodiceMagazzino13.Text = "13"
        '
        'AttivoMagazzino13
        '
        Me.AttivoMagazzino13.AutoSize = True
        Me.AttivoMagazzino13.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino13.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino13.Location = New System.Drawing.Point(319, 305)
        Me.AttivoMagazzino13.Name = "AttivoMagazzino13"
        Me.AttivoMagazzino13.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino13.TabIndex = 39
        Me.AttivoMagazzino13.TabStop = False
        Me.AttivoMagazzino13.Text = "Attivo"
        Me.AttivoMagazzino13.UseCompatibleTextRendering = True
        Me.AttivoMagazzino13.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino13
        '
        Me.DescrizioneMagazzino13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino13.Location = New System.Drawing.Point(57, 303)
        Me.DescrizioneMagazzino13.MaxLength = 255
        Me.DescrizioneMagazzino13.Name = "DescrizioneMagazzino13"
        Me.DescrizioneMagazzino13.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino13.TabIndex = 12
        '
        'CodiceMagazzino12
        '
        Me.CodiceMagazzino12.Enabled = False
        Me.CodiceMagazzino12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino12.Location = New System.Drawing.Point(2, 280)
        Me.CodiceMagazzino12.MaxLength = 255
        Me.CodiceMagazzino12.Name = "CodiceMagazzino12"
        Me.CodiceMagazzino12.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino12.TabIndex = 34
        Me.CodiceMagazzino12.Text = "12"
        '
        'AttivoMagazzino12
        '
        Me.AttivoMagazzino12.AutoSize = True
        Me.AttivoMagazzino12.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino12.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino12.Location = New System.Drawing.Point(319, 282)
        Me.AttivoMagazzino12.Name = "AttivoMagazzino12"
        Me.AttivoMagazzino12.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino12.TabIndex = 36
        Me.AttivoMagazzino12.TabStop = False
        Me.AttivoMagazzino12.Text = "Attivo"
        Me.AttivoMagazzino12.UseCompatibleTextRendering = True
        Me.AttivoMagazzino12.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino12
        '
        Me.DescrizioneMagazzino12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino12.Location = New System.Drawing.Point(57, 280)
        Me.DescrizioneMagazzino12.MaxLength = 255
        Me.DescrizioneMagazzino12.Name = "DescrizioneMagazzino12"
        Me.DescrizioneMagazzino12.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino12.TabIndex = 11
        '
        'CodiceMagazzino11
        '
        Me.CodiceMagazzino11.Enabled = False
        Me.CodiceMagazzino11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino11.Location = New System.Drawing.Point(2, 257)
        Me.CodiceMagazzino11.MaxLength = 255
        Me.CodiceMagazzino11.Name = "CodiceMagazzino11"
        Me.CodiceMagazzino11.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino11.TabIndex = 31
        Me.CodiceMagazzino11.Text = "11"
        '
        'AttivoMagazzino11
        '
        Me.AttivoMagazzino11.AutoSize = True
        Me.AttivoMagazzino11.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino11.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino11.Location = New System.Drawing.Point(319, 259)
        Me.AttivoMagazzino11.Name = "AttivoMagazzino11"
        Me.AttivoMagazzino11.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino11.TabIndex = 33
        Me.AttivoMagazzino11.TabStop = False
        Me.AttivoMagazzino11.Text = "Attivo"
        Me.AttivoMagazzino11.UseCompatibleTextRendering = True
        Me.AttivoMagazzino11.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino11
        '
        Me.DescrizioneMagazzino11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino11.Location = New System.Drawing.Point(57, 257)
        Me.DescrizioneMagazzino11.MaxLength = 255
        Me.DescrizioneMagazzino11.Name = "DescrizioneMagazzino11"
        Me.DescrizioneMagazzino11.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino11.TabIndex = 10
        '
        'CodiceMagazzino10
        '
        Me.CodiceMagazzino10.Enabled = False
        Me.CodiceMagazzino10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino10.Location = New System.Drawing.Point(2, 234)
        Me.CodiceMagazzino10.MaxLength = 255
        Me.CodiceMagazzino10.Name = "CodiceMagazzino10"
        Me.CodiceMagazzino10.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino10.TabIndex = 28
        Me.CodiceMagazzino10.Text = "10"
        '
        'AttivoMagazzino10
        '
        Me.AttivoMagazzino10.AutoSize = True
        Me.AttivoMagazzino10.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino10.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino10.Location = New System.Drawing.Point(319, 236)
        Me.AttivoMagazzino10.Name = "AttivoMagazzino10"
        Me.AttivoMagazzino10.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino10.TabIndex = 30
        Me.AttivoMagazzino10.TabStop = False
        Me.AttivoMagazzino10.Text = "Attivo"
        Me.AttivoMagazzino10.UseCompatibleTextRendering = True
        Me.AttivoMagazzino10.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino10
        '
        Me.DescrizioneMagazzino10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino10.Location = New System.Drawing.Point(57, 234)
        Me.DescrizioneMagazzino10.MaxLength = 255
        Me.DescrizioneMagazzino10.Name = "DescrizioneMagazzino10"
        Me.DescrizioneMagazzino10.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino10.TabIndex = 9
        '
        'CodiceMagazzino09
        '
        Me.CodiceMagazzino09.Enabled = False
        Me.CodiceMagazzino09.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino09.Location = New System.Drawing.Point(2, 211)
        Me.CodiceMagazzino09.MaxLength = 255
        Me.CodiceMagazzino09.Name = "CodiceMagazzino09"
        Me.CodiceMagazzino09.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino09.TabIndex = 25
        Me.CodiceMagazzino09.Text = "09"
        '
        'AttivoMagazzino09
        '
        Me.AttivoMagazzino09.AutoSize = True
        Me.AttivoMagazzino09.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino09.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino09.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino09.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino09.Location = New System.Drawing.Point(319, 213)
        Me.AttivoMagazzino09.Name = "AttivoMagazzino09"
        Me.AttivoMagazzino09.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino09.TabIndex = 27
        Me.AttivoMagazzino09.TabStop = False
        Me.AttivoMagazzino09.Text = "Attivo"
        Me.AttivoMagazzino09.UseCompatibleTextRendering = True
        Me.AttivoMagazzino09.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino09
        '
        Me.DescrizioneMagazzino09.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino09.Location = New System.Drawing.Point(57, 211)
        Me.DescrizioneMagazzino09.MaxLength = 255
        Me.DescrizioneMagazzino09.Name = "DescrizioneMagazzino09"
        Me.DescrizioneMagazzino09.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino09.TabIndex = 8
        '
        'CodiceMagazzino08
        '
        Me.CodiceMagazzino08.Enabled = False
        Me.CodiceMagazzino08.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino08.Location = New System.Drawing.Point(2, 188)
        Me.CodiceMagazzino08.MaxLength = 255
        Me.CodiceMagazzino08.Name = "CodiceMagazzino08"
        Me.CodiceMagazzino08.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino08.TabIndex = 22
        Me.CodiceMagazzino08.Text = "08"
        '
        'AttivoMagazzino08
        '
        Me.AttivoMagazzino08.AutoSize = True
        Me.AttivoMagazzino08.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino08.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino08.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino08.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino08.Location = New System.Drawing.Point(319, 190)
        Me.AttivoMagazzino08.Name = "AttivoMagazzino08"
        Me.AttivoMagazzino08.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino08.TabIndex = 24
        Me.AttivoMagazzino08.TabStop = False
        Me.AttivoMagazzino08.Text = "Attivo"
        Me.AttivoMagazzino08.UseCompatibleTextRendering = True
        Me.AttivoMagazzino08.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino08
        '
        Me.DescrizioneMagazzino08.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino08.Location = New System.Drawing.Point(57, 188)
        Me.DescrizioneMagazzino08.MaxLength = 255
        Me.DescrizioneMagazzino08.Name = "DescrizioneMagazzino08"
        Me.DescrizioneMagazzino08.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino08.TabIndex = 7
        '
        'CodiceMagazzino07
        '
        Me.CodiceMagazzino07.Enabled = False
        Me.CodiceMagazzino07.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino07.Location = New System.Drawing.Point(2, 165)
        Me.CodiceMagazzino07.MaxLength = 255
        Me.CodiceMagazzino07.Name = "CodiceMagazzino07"
        Me.CodiceMagazzino07.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino07.TabIndex = 19
        Me.CodiceMagazzino07.Text = "07"
        '
        'AttivoMagazzino07
        '
        Me.AttivoMagazzino07.AutoSize = True
        Me.AttivoMagazzino07.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino07.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino07.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino07.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino07.Location = New System.Drawing.Point(319, 167)
        Me.AttivoMagazzino07.Name = "AttivoMagazzino07"
        Me.AttivoMagazzino07.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino07.TabIndex = 21
        Me.AttivoMagazzino07.TabStop = False
        Me.AttivoMagazzino07.Text = "Attivo"
        Me.AttivoMagazzino07.UseCompatibleTextRendering = True
        Me.AttivoMagazzino07.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino07
        '
        Me.DescrizioneMagazzino07.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino07.Location = New System.Drawing.Point(57, 165)
        Me.DescrizioneMagazzino07.MaxLength = 255
        Me.DescrizioneMagazzino07.Name = "DescrizioneMagazzino07"
        Me.DescrizioneMagazzino07.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino07.TabIndex = 6
        '
        'CodiceMagazzino06
        '
        Me.CodiceMagazzino06.Enabled = False
        Me.CodiceMagazzino06.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino06.Location = New System.Drawing.Point(2, 142)
        Me.CodiceMagazzino06.MaxLength = 255
        Me.CodiceMagazzino06.Name = "CodiceMagazzino06"
        Me.CodiceMagazzino06.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino06.TabIndex = 16
        Me.CodiceMagazzino06.Text = "06"
        '
        'AttivoMagazzino06
        '
        Me.AttivoMagazzino06.AutoSize = True
        Me.AttivoMagazzino06.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino06.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino06.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino06.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino06.Location = New System.Drawing.Point(319, 144)
        Me.AttivoMagazzino06.Name = "AttivoMagazzino06"
        Me.AttivoMagazzino06.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino06.TabIndex = 18
        Me.AttivoMagazzino06.TabStop = False
        Me.AttivoMagazzino06.Text = "Attivo"
        Me.AttivoMagazzino06.UseCompatibleTextRendering = True
        Me.AttivoMagazzino06.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino06
        '
        Me.DescrizioneMagazzino06.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino06.Location = New System.Drawing.Point(57, 142)
        Me.DescrizioneMagazzino06.MaxLength = 255
        Me.DescrizioneMagazzino06.Name = "DescrizioneMagazzino06"
        Me.DescrizioneMagazzino06.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino06.TabIndex = 5
        '
        'CodiceMagazzino05
        '
        Me.CodiceMagazzino05.Enabled = False
        Me.CodiceMagazzino05.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino05.Location = New System.Drawing.Point(2, 119)
        Me.CodiceMagazzino05.MaxLength = 255
        Me.CodiceMagazzino05.Name = "CodiceMagazzino05"
        Me.CodiceMagazzino05.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino05.TabIndex = 13
        Me.CodiceMagazzino05.Text = "05"
        '
        'AttivoMagazzino05
        '
        Me.AttivoMagazzino05.AutoSize = True
        Me.AttivoMagazzino05.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino05.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino05.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino05.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino05.Location = New System.Drawing.Point(319, 121)
        Me.AttivoMagazzino05.Name = "AttivoMagazzino05"
        Me.AttivoMagazzino05.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino05.TabIndex = 15
        Me.AttivoMagazzino05.TabStop = False
        Me.AttivoMagazzino05.Text = "Attivo"
        Me.AttivoMagazzino05.UseCompatibleTextRendering = True
        Me.AttivoMagazzino05.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino05
        '
        Me.DescrizioneMagazzino05.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino05.Location = New System.Drawing.Point(57, 119)
        Me.DescrizioneMagazzino05.MaxLength = 255
        Me.DescrizioneMagazzino05.Name = "DescrizioneMagazzino05"
        Me.DescrizioneMagazzino05.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino05.TabIndex = 4
        '
        'CodiceMagazzino04
        '
        Me.CodiceMagazzino04.Enabled = False
        Me.CodiceMagazzino04.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino04.Location = New System.Drawing.Point(2, 96)
        Me.CodiceMagazzino04.MaxLength = 255
        Me.CodiceMagazzino04.Name = "CodiceMagazzino04"
        Me.CodiceMagazzino04.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino04.TabIndex = 10
        Me.CodiceMagazzino04.Text = "04"
        '
        'AttivoMagazzino04
        '
        Me.AttivoMagazzino04.AutoSize = True
        Me.AttivoMagazzino04.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino04.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino04.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino04.Location = New System.Drawing.Point(319, 98)
        Me.AttivoMagazzino04.Name = "AttivoMagazzino04"
        Me.AttivoMagazzino04.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino04.TabIndex = 12
        Me.AttivoMagazzino04.TabStop = False
        Me.AttivoMagazzino04.Text = "Attivo"
        Me.AttivoMagazzino04.UseCompatibleTextRendering = True
        Me.AttivoMagazzino04.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino04
        '
        Me.DescrizioneMagazzino04.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino04.Location = New System.Drawing.Point(57, 96)
        Me.DescrizioneMagazzino04.MaxLength = 255
        Me.DescrizioneMagazzino04.Name = "DescrizioneMagazzino04"
        Me.DescrizioneMagazzino04.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino04.TabIndex = 3
        '
        'CodiceMagazzino03
        '
        Me.CodiceMagazzino03.Enabled = False
        Me.CodiceMagazzino03.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino03.Location = New System.Drawing.Point(2, 73)
        Me.CodiceMagazzino03.MaxLength = 255
        Me.CodiceMagazzino03.Name = "CodiceMagazzino03"
        Me.CodiceMagazzino03.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino03.TabIndex = 7
        Me.CodiceMagazzino03.Text = "03"
        '
        'AttivoMagazzino03
        '
        Me.AttivoMagazzino03.AutoSize = True
        Me.AttivoMagazzino03.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino03.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino03.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino03.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino03.Location = New System.Drawing.Point(319, 75)
        Me.AttivoMagazzino03.Name = "AttivoMagazzino03"
        Me.AttivoMagazzino03.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino03.TabIndex = 9
        Me.AttivoMagazzino03.TabStop = False
        Me.AttivoMagazzino03.Text = "Attivo"
        Me.AttivoMagazzino03.UseCompatibleTextRendering = True
        Me.AttivoMagazzino03.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino03
        '
        Me.DescrizioneMagazzino03.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino03.Location = New System.Drawing.Point(57, 73)
        Me.DescrizioneMagazzino03.MaxLength = 255
        Me.DescrizioneMagazzino03.Name = "DescrizioneMagazzino03"
        Me.DescrizioneMagazzino03.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino03.TabIndex = 2
        '
        'CodiceMagazzino02
        '
        Me.CodiceMagazzino02.Enabled = False
        Me.CodiceMagazzino02.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino02.Location = New System.Drawing.Point(2, 50)
        Me.CodiceMagazzino02.MaxLength = 255
        Me.CodiceMagazzino02.Name = "CodiceMagazzino02"
        Me.CodiceMagazzino02.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino02.TabIndex = 4
        Me.CodiceMagazzino02.Text = "02"
        '
        'AttivoMagazzino02
        '
        Me.AttivoMagazzino02.AutoSize = True
        Me.AttivoMagazzino02.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino02.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino02.ForeColor = System.Drawing.Color.Silver
        Me.AttivoMagazzino02.Location = New System.Drawing.Point(319, 52)
        Me.AttivoMagazzino02.Name = "AttivoMagazzino02"
        Me.AttivoMagazzino02.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino02.TabIndex = 6
        Me.AttivoMagazzino02.TabStop = False
        Me.AttivoMagazzino02.Text = "Attivo"
        Me.AttivoMagazzino02.UseCompatibleTextRendering = True
        Me.AttivoMagazzino02.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino02
        '
        Me.DescrizioneMagazzino02.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino02.Location = New System.Drawing.Point(57, 50)
        Me.DescrizioneMagazzino02.MaxLength = 255
        Me.DescrizioneMagazzino02.Name = "DescrizioneMagazzino02"
        Me.DescrizioneMagazzino02.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino02.TabIndex = 1
        '
        'CodiceMagazzino01
        '
        Me.CodiceMagazzino01.Enabled = False
        Me.CodiceMagazzino01.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino01.Location = New System.Drawing.Point(2, 27)
        Me.CodiceMagazzino01.MaxLength = 255
        Me.CodiceMagazzino01.Name = "CodiceMagazzino01"
        Me.CodiceMagazzino01.Size = New System.Drawing.Size(54, 21)
        Me.CodiceMagazzino01.TabIndex = 0
        Me.CodiceMagazzino01.Text = "01"
        '
        'AttivoMagazzino01
        '
        Me.AttivoMagazzino01.AutoSize = True
        Me.AttivoMagazzino01.BackColor = System.Drawing.Color.White
        Me.AttivoMagazzino01.Checked = True
        Me.AttivoMagazzino01.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AttivoMagazzino01.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AttivoMagazzino01.Enabled = False
        Me.AttivoMagazzino01.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AttivoMagazzino01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AttivoMagazzino01.Location = New System.Drawing.Point(319, 29)
        Me.AttivoMagazzino01.Name = "AttivoMagazzino01"
        Me.AttivoMagazzino01.Size = New System.Drawing.Size(59, 19)
        Me.AttivoMagazzino01.TabIndex = 3
        Me.AttivoMagazzino01.TabStop = False
        Me.AttivoMagazzino01.Text = "Attivo"
        Me.AttivoMagazzino01.UseCompatibleTextRendering = True
        Me.AttivoMagazzino01.UseVisualStyleBackColor = False
        '
        'DescrizioneMagazzino01
        '
        Me.DescrizioneMagazzino01.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneMagazzino01.Location = New System.Drawing.Point(57, 27)
        Me.DescrizioneMagazzino01.MaxLength = 255
        Me.DescrizioneMagazzino01.Name = "DescrizioneMagazzino01"
        Me.DescrizioneMagazzino01.Size = New System.Drawing.Size(257, 21)
        Me.DescrizioneMagazzino01.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Predefinito20)
        Me.GroupBox1.Controls.Add(Me.Predefinito19)
        Me.GroupBox1.Controls.Add(Me.Predefinito18)
        Me.GroupBox1.Controls.Add(Me.Predefinito17)
        Me.GroupBox1.Controls.Add(Me.Predefinito16)
        Me.GroupBox1.Controls.Add(Me.Predefinito15)
        Me.GroupBox1.Controls.Add(Me.Predefinito14)
        Me.GroupBox1.Controls.Add(Me.Predefinito13)
        Me.GroupBox1.Controls.Add(Me.Predefinito12)
        Me.GroupBox1.Controls.Add(Me.Predefinito11)
        Me.GroupBox1.Controls.Add(Me.Predefinito10)
        Me.GroupBox1.Controls.Add(Me.Predefinito9)
        Me.GroupBox1.Controls.Add(Me.Predefinito8)
        Me.GroupBox1.Controls.Add(Me.Predefinito7)
        Me.GroupBox1.Controls.Add(Me.Predefinito6)
        Me.GroupBox1.Controls.Add(Me.Predefinito5)
        Me.GroupBox1.Controls.Add(Me.Predefinito4)
        Me.GroupBox1.Controls.Add(Me.Predefinito3)
        Me.GroupBox1.Controls.Add(Me.Predefinito2)
        Me.GroupBox1.Controls.Add(Me.Predefinito1)
        Me.GroupBox1.Location = New System.Drawing.Point(382, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(100, 466)
        Me.GroupBox1.TabIndex = 311
        Me.GroupBox1.TabStop = False
        '
        'Predefinito20
        '
        Me.Predefinito20.AutoSize = True
        Me.Predefinito20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito20.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito20.Location = New System.Drawing.Point(6, 445)
        Me.Predefinito20.Name = "Predefinito20"
        Me.Predefinito20.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito20.TabIndex = 19
        Me.Predefinito20.TabStop = True
        Me.Predefinito20.Text = "Predefinito"
        Me.Predefinito20.UseVisualStyleBackColor = True
        '
        'Predefinito19
        '
        Me.Predefinito19.AutoSize = True
        Me.Predefinito19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito19.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito19.Location = New System.Drawing.Point(6, 423)
        Me.Predefinito19.Name = "Predefinito19"
        Me.Predefinito19.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito19.TabIndex = 18
        Me.Predefinito19.TabStop = True
        Me.Predefinito19.Text = "Predefinito"
        Me.Predefinito19.UseVisualStyleBackColor = True
        '
        'Predefinito18
        '
        Me.Predefinito18.AutoSize = True
        Me.Predefinito18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito18.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito18.Location = New System.Drawing.Point(6, 400)
        Me.Predefinito18.Name = "Predefinito18"
        Me.Predefinito18.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito18.TabIndex = 17
        Me.Predefinito18.TabStop = True
        Me.Predefinito18.Text = "Predefinito"
        Me.Predefinito18.UseVisualStyleBackColor = True
        '
        'Predefinito17
        '
        Me.Predefinito17.AutoSize = True
        Me.Predefinito17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito17.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito17.Location = New System.Drawing.Point(6, 377)
        Me.Predefinito17.Name = "Predefinito17"
        Me.Predefinito17.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito17.TabIndex = 16
        Me.Predefinito17.TabStop = True
        Me.Predefinito17.Text = "Predefinito"
        Me.Predefinito17.UseVisualStyleBackColor = True
        '
        'Predefinito16
        '
        Me.Predefinito16.AutoSize = True
        Me.Predefinito16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito16.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito16.Location = New System.Drawing.Point(6, 354)
        Me.Predefinito16.Name = "Predefinito16"
        Me.Predefinito16.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito16.TabIndex = 15
        Me.Predefinito16.TabStop = True
        Me.Predefinito16.Text = "Predefinito"
        Me.Predefinito16.UseVisualStyleBackColor = True
        '
        'Predefinito15
        '
        Me.Predefinito15.AutoSize = True
        Me.Predefinito15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito15.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito15.Location = New System.Drawing.Point(6, 331)
        Me.Predefinito15.Name = "Predefinito15"
        Me.Predefinito15.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito15.TabIndex = 14
        Me.Predefinito15.TabStop = True
        Me.Predefinito15.Text = "Predefinito"
        Me.Predefinito15.UseVisualStyleBackColor = True
        '
        'Predefinito14
        '
        Me.Predefinito14.AutoSize = True
        Me.Predefinito14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito14.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito14.Location = New System.Drawing.Point(6, 308)
        Me.Predefinito14.Name = "Predefinito14"
        Me.Predefinito14.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito14.TabIndex = 13
        Me.Predefinito14.TabStop = True
        Me.Predefinito14.Text = "Predefinito"
        Me.Predefinito14.UseVisualStyleBackColor = True
        '
        'Predefinito13
        '
        Me.Predefinito13.AutoSize = True
        Me.Predefinito13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito13.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito13.Location = New System.Drawing.Point(6, 285)
        Me.Predefinito13.Name = "Predefinito13"
        Me.Predefinito13.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito13.TabIndex = 12
        Me.Predefinito13.TabStop = True
        Me.Predefinito13.Text = "Predefinito"
        Me.Predefinito13.UseVisualStyleBackColor = True
        '
        'Predefinito12
        '
        Me.Predefinito12.AutoSize = True
        Me.Predefinito12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito12.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito12.Location = New System.Drawing.Point(6, 262)
        Me.Predefinito12.Name = "Predefinito12"
        Me.Predefinito12.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito12.TabIndex = 11
        Me.Predefinito12.TabStop = True
        Me.Predefinito12.Text = "Predefinito"
        Me.Predefinito12.UseVisualStyleBackColor = True
        '
        'Predefinito11
        '
        Me.Predefinito11.AutoSize = True
        Me.Predefinito11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito11.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito11.Location = New System.Drawing.Point(6, 239)
        Me.Predefinito11.Name = "Predefinito11"
        Me.Predefinito11.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito11.TabIndex = 10
        Me.Predefinito11.TabStop = True
        Me.Predefinito11.Text = "Predefinito"
        Me.Predefinito11.UseVisualStyleBackColor = True
        '
        'Predefinito10
        '
        Me.Predefinito10.AutoSize = True
        Me.Predefinito10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito10.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito10.Location = New System.Drawing.Point(6, 216)
        Me.Predefinito10.Name = "Predefinito10"
        Me.Predefinito10.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito10.TabIndex = 9
        Me.Predefinito10.TabStop = True
        Me.Predefinito10.Text = "Predefinito"
        Me.Predefinito10.UseVisualStyleBackColor = True
        '
        'Predefinito9
        '
        Me.Predefinito9.AutoSize = True
        Me.Predefinito9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito9.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito9.Location = New System.Drawing.Point(6, 193)
        Me.Predefinito9.Name = "Predefinito9"
        Me.Predefinito9.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito9.TabIndex = 8
        Me.Predefinito9.TabStop = True
        Me.Predefinito9.Text = "Predefinito"
        Me.Predefinito9.UseVisualStyleBackColor = True
        '
        'Predefinito8
        '
        Me.Predefinito8.AutoSize = True
        Me.Predefinito8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito8.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito8.Location = New System.Drawing.Point(6, 170)
        Me.Predefinito8.Name = "Predefinito8"
        Me.Predefinito8.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito8.TabIndex = 7
        Me.Predefinito8.Text = "Predefinito"
        Me.Predefinito8.UseVisualStyleBackColor = True
        '
        'Predefinito7
        '
        Me.Predefinito7.AutoSize = True
        Me.Predefinito7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito7.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito7.Location = New System.Drawing.Point(6, 147)
        Me.Predefinito7.Name = "Predefinito7"
        Me.Predefinito7.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito7.TabIndex = 6
        Me.Predefinito7.Text = "Predefinito"
        Me.Predefinito7.UseVisualStyleBackColor = True
        '
        'Predefinito6
        '
        Me.Predefinito6.AutoSize = True
        Me.Predefinito6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito6.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito6.Location = New System.Drawing.Point(6, 124)
        Me.Predefinito6.Name = "Predefinito6"
        Me.Predefinito6.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito6.TabIndex = 5
        Me.Predefinito6.Text = "Predefinito"
        Me.Predefinito6.UseVisualStyleBackColor = True
        '
        'Predefinito5
        '
        Me.Predefinito5.AutoSize = True
        Me.Predefinito5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito5.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito5.Location = New System.Drawing.Point(6, 101)
        Me.Predefinito5.Name = "Predefinito5"
        Me.Predefinito5.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito5.TabIndex = 4
        Me.Predefinito5.Text = "Predefinito"
        Me.Predefinito5.UseVisualStyleBackColor = True
        '
        'Predefinito4
        '
        Me.Predefinito4.AutoSize = True
        Me.Predefinito4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito4.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito4.Location = New System.Drawing.Point(6, 78)
        Me.Predefinito4.Name = "Predefinito4"
        Me.Predefinito4.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito4.TabIndex = 3
        Me.Predefinito4.Text = "Predefinito"
        Me.Predefinito4.UseVisualStyleBackColor = True
        '
        'Predefinito3
        '
        Me.Predefinito3.AutoSize = True
        Me.Predefinito3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito3.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito3.Location = New System.Drawing.Point(6, 55)
        Me.Predefinito3.Name = "Predefinito3"
        Me.Predefinito3.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito3.TabIndex = 2
        Me.Predefinito3.Text = "Predefinito"
        Me.Predefinito3.UseVisualStyleBackColor = True
        '
        'Predefinito2
        '
        Me.Predefinito2.AutoSize = True
        Me.Predefinito2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito2.ForeColor = System.Drawing.Color.Silver
        Me.Predefinito2.Location = New System.Drawing.Point(6, 32)
        Me.Predefinito2.Name = "Predefinito2"
        Me.Predefinito2.Size = New System.Drawing.Size(84, 19)
        Me.Predefinito2.TabIndex = 1
        Me.Predefinito2.Text = "Predefinito"
        Me.Predefinito2.UseVisualStyleBackColor = True
        '
        'Predefinito1
        '
        Me.Predefinito1.AutoSize = True
        Me.Predefinito1.Checked = True
        Me.Predefinito1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinito1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinito1.ForeColor = System.Drawing.Color.Black
        Me.Predefinito1.Location = New System.Drawing.Point(6, 9)
        Me.Predefinito1.Name = "Predefinito1"
        Me.Predefinito1.Size = New System.Drawing.Size(87, 19)
        Me.Predefinito1.TabIndex = 0
        Me.Predefinito1.TabStop = True
        Me.Predefinito1.Text = "Predefinito"
        Me.Predefinito1.UseVisualStyleBackColor = True
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Salva})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(494, 50)
        Me.MenuStrip2.TabIndex = 308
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
        'Salva
        '
        Me.Salva.AutoSize = False
        Me.Salva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Salva.ForeColor = System.Drawing.Color.Black
        Me.Salva.Image = CType(resources.GetObject("Salva.Image"), System.Drawing.Image)
        Me.Salva.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Salva.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Salva.Name = "Salva"
        Me.Salva.Size = New System.Drawing.Size(80, 50)
        Me.Salva.Text = "Salva"
        Me.Salva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Salva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(496, 6)
        Me.ProgressBarMenu.TabIndex = 310
        '
        'F_TabellaMagazzini
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(494, 547)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(500, 576)
        Me.MinimumSize = New System.Drawing.Size(500, 576)
        Me.Name = "F_TabellaMagazzini"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabella Magazzini"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
