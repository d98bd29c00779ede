Partial Class MeltaRix
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MeltaRix))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Software = New System.Windows.Forms.ComboBox()
        Me.TipoDatabase = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBoxParametriAccess = New System.Windows.Forms.GroupBox()
        Me.SelezionaDatabaseMSAccess = New System.Windows.Forms.Button()
        Me.LabelPercorsoDatabase = New System.Windows.Forms.Label()
        Me.PercorsoDatabaseMSAccess = New System.Windows.Forms.TextBox()
        Me.GroupBoxParametriSQLServer = New System.Windows.Forms.GroupBox()
        Me.LabelPortaSQLLocale = New System.Windows.Forms.Label()
        Me.LabelNomeDatabaseSQLLocale = New System.Windows.Forms.Label()
        Me.LabelPasswordSQLLocale = New System.Windows.Forms.Label()
        Me.LabelUtenteSQLLocale = New System.Windows.Forms.Label()
        Me.LabelIndirizzoSQLLocale = New System.Windows.Forms.Label()
        Me.IndirizzoSQLLocale = New System.Windows.Forms.TextBox()
        Me.UtenteSQLLocale = New System.Windows.Forms.TextBox()
        Me.PortaSQLLocale = New System.Windows.Forms.TextBox()
        Me.PasswordSQLLocale = New System.Windows.Forms.TextBox()
        Me.NomeDatabaseSQLLocale = New System.Windows.Forms.TextBox()
        Me.GroupBoxParametriCloud = New System.Windows.Forms.GroupBox()
        Me.LabelCloudCode = New System.Windows.Forms.Label()
        Me.LabelPasswordCloud = New System.Windows.Forms.Label()
        Me.PasswordAccessoCloud = New System.Windows.Forms.TextBox()
        Me.CloudCode = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Account = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Password = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Importa = New System.Windows.Forms.Button()
        Me.LabelTotaleRecord = New System.Windows.Forms.Label()
        Me.GrigliaTabelleDBati = New System.Windows.Forms.DataGridView()
        Me.GrigliaTabelleDBFile = New System.Windows.Forms.DataGridView()
        Me.ImmagineCopiaInCorso = New System.Windows.Forms.PictureBox()
        Me.ImmagineSelezione = New System.Windows.Forms.PictureBox()
        Me.ImmagineBianca = New System.Windows.Forms.PictureBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.ColoreInfo = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Sblocca = New System.Windows.Forms.Button()
        Me.PasswordSoftware = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ControllaCodiciDuplicati = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxParametriAccess.SuspendLayout()
        Me.GroupBoxParametriSQLServer.SuspendLayout()
        Me.GroupBoxParametriCloud.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GrigliaTabelleDBati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaTabelleDBFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineCopiaInCorso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineSelezione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineBianca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Software)
        Me.GroupBox1.Controls.Add(Me.TipoDatabase)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.GroupBoxParametriAccess)
        Me.GroupBox1.Controls.Add(Me.GroupBoxParametriSQLServer)
        Me.GroupBox1.Controls.Add(Me.GroupBoxParametriCloud)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(4, 159)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(397, 195)
        Me.GroupBox1.TabIndex = 267
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(2, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(393, 23)
        Me.Label3.TabIndex = 276
        Me.Label3.Text = "Parametri Connessione Database"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Software
        '
        Me.Software.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Software.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Software.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Software.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Software.FormattingEnabled = True
        Me.Software.Items.AddRange(New Object() {"Sollerix"})
        Me.Software.Location = New System.Drawing.Point(2, 33)
        Me.Software.Name = "Software"
        Me.Software.Size = New System.Drawing.Size(393, 23)
        Me.Software.TabIndex = 275
        Me.Software.TabStop = False
        '
        'TipoDatabase
        '
        Me.TipoDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TipoDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoDatabase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoDatabase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDatabase.FormattingEnabled = True
        Me.TipoDatabase.Items.AddRange(New Object() {"MS Access", "SQL Server", "in Cloud"})
        Me.TipoDatabase.Location = New System.Drawing.Point(2, 82)
        Me.TipoDatabase.Name = "TipoDatabase"
        Me.TipoDatabase.Size = New System.Drawing.Size(393, 23)
        Me.TipoDatabase.TabIndex = 272
        Me.TipoDatabase.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(393, 23)
        Me.Label1.TabIndex = 274
        Me.Label1.Text = "Software"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(2, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(393, 23)
        Me.Label2.TabIndex = 273
        Me.Label2.Text = "Tipo Database da Importare"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxParametriAccess
        '
        Me.GroupBoxParametriAccess.Controls.Add(Me.SelezionaDatabaseMSAccess)
        Me.GroupBoxParametriAccess.Controls.Add(Me.LabelPercorsoDatabase)
        Me.GroupBoxParametriAccess.Controls.Add(Me.PercorsoDatabaseMSAccess)
        Me.GroupBoxParametriAccess.Location = New System.Drawing.Point(6, 128)
        Me.GroupBoxParametriAccess.Name = "GroupBoxParametriAccess"
        Me.GroupBoxParametriAccess.Size = New System.Drawing.Size(385, 61)
        Me.GroupBoxParametriAccess.TabIndex = 276
        Me.GroupBoxParametriAccess.TabStop = False
        '
        'SelezionaDatabaseMSAccess
        '
        Me.SelezionaDatabaseMSAccess.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaDatabaseMSAccess.Location = New System.Drawing.Point(4, 32)
        Me.SelezionaDatabaseMSAccess.Name = "SelezionaDatabaseMSAccess"
        Me.SelezionaDatabaseMSAccess.Size = New System.Drawing.Size(378, 24)
        Me.SelezionaDatabaseMSAccess.TabIndex = 177
        Me.SelezionaDatabaseMSAccess.TabStop = False
        Me.SelezionaDatabaseMSAccess.Text = "Seleziona database da importare (file "".mdb"") ..."
        Me.SelezionaDatabaseMSAccess.UseVisualStyleBackColor = True
        '
        'LabelPercorsoDatabase
        '
        Me.LabelPercorsoDatabase.BackColor = System.Drawing.Color.White
        Me.LabelPercorsoDatabase.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPercorsoDatabase.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPercorsoDatabase.ForeColor = System.Drawing.Color.Silver
        Me.LabelPercorsoDatabase.Location = New System.Drawing.Point(6, 12)
        Me.LabelPercorsoDatabase.Name = "LabelPercorsoDatabase"
        Me.LabelPercorsoDatabase.Size = New System.Drawing.Size(373, 18)
        Me.LabelPercorsoDatabase.TabIndex = 174
        Me.LabelPercorsoDatabase.Text = "Percorso database da importare..."
        Me.LabelPercorsoDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PercorsoDatabaseMSAccess
        '
        Me.PercorsoDatabaseMSAccess.Enabled = False
        Me.PercorsoDatabaseMSAccess.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercorsoDatabaseMSAccess.Location = New System.Drawing.Point(5, 11)
        Me.PercorsoDatabaseMSAccess.Name = "PercorsoDatabaseMSAccess"
        Me.PercorsoDatabaseMSAccess.Size = New System.Drawing.Size(376, 21)
        Me.PercorsoDatabaseMSAccess.TabIndex = 176
        '
        'GroupBoxParametriSQLServer
        '
        Me.GroupBoxParametriSQLServer.Controls.Add(Me.LabelPortaSQLLocale)
        Me.GroupBoxParametriSQLServer.Controls.Add(Me.LabelNomeDatabaseSQLLocale)
        Me.GroupBoxParametriSQLServer.Controls.Add(Me.LabelPasswordSQLLocale)
        Me.GroupBoxParametriSQLServer.Controls.Add(Me.LabelUtenteSQLLocale)
        Me.GroupBoxParametriSQLServer.Controls.Add(Me.LabelIndirizzoSQLLocale)
        Me.GroupBoxParametriSQLServer.Controls.Add(Me.IndirizzoSQLLocale)
        Me.GroupBoxParametriSQLServer.Controls.Add(Me.UtenteSQLLocale)
        Me.GroupBoxParametriSQLServer.Controls.Add(Me.PortaSQLLocale)
        Me.GroupBoxParametriSQLServer.Controls.Add(Me.PasswordSQLLocale)
        Me.GroupBoxParametriSQLServer.Controls.Add(Me.NomeDatabaseSQLLocale)
        Me.GroupBoxParametriSQLServer.Location = New System.Drawing.Point(6, 128)
        Me.GroupBoxParametriSQLServer.Name = "GroupBoxParametriSQLServer"
        Me.GroupBoxParametriSQLServer.Size = New System.Drawing.Size(385, 61)
        Me.GroupBoxParametriSQLServer.TabIndex = 180
        Me.GroupBoxParametriSQLServer.TabStop = False
        '
        'LabelPortaSQLLocale
        '
        Me.LabelPortaSQLLocale.BackColor = System.Drawing.Color.White
        Me.LabelPortaSQLLocale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPortaSQLLocale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPortaSQLLocale.ForeColor = System.Drawing.Color.Silver
        Me.LabelPortaSQLLocale.Location = New System.Drawing.Point(205, 13)
        Me.LabelPortaSQLLocale.Name = "LabelPortaSQLLocale"
        Me.LabelPortaSQLLocale.Size = New System.Drawing.Size(36, 18)
        Me.LabelPortaSQLLocale.TabIndex = 182
        Me.LabelPortaSQLLocale.Text = "Porta"
        Me.LabelPortaSQLLocale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNomeDatabaseSQLLocale
        '
        Me.LabelNomeDatabaseSQLLocale.BackColor = System.Drawing.Color.White
        Me.LabelNomeDatabaseSQLLocale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNomeDatabaseSQLLocale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeDatabaseSQLLocale.ForeColor = System.Drawing.Color.Silver
        Me.LabelNomeDatabaseSQLLocale.Location = New System.Drawing.Point(245, 13)
        Me.LabelNomeDatabaseSQLLocale.Name = "LabelNomeDatabaseSQLLocale"
        Me.LabelNomeDatabaseSQLLocale.Size = New System.Drawing.Size(134, 18)
        Me.LabelNomeDatabaseSQLLocale.TabIndex = 181
        Me.LabelNomeDatabaseSQLLocale.Text = "Nome database ..."
        Me.LabelNomeDatabaseSQLLocale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPasswordSQLLocale
        '
        Me.LabelPasswordSQLLocale.BackColor = System.Drawing.Color.White
        Me.LabelPasswordSQLLocale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPasswordSQLLocale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPasswordSQLLocale.ForeColor = System.Drawing.Color.Silver
        Me.LabelPasswordSQLLocale.Location = New System.Drawing.Point(244, 35)
        Me.LabelPasswordSQLLocale.Name = "LabelPasswordSQLLocale"
        Me.LabelPasswordSQLLocale.Size = New System.Drawing.Size(135, 18)
        Me.LabelPasswordSQLLocale.TabIndex = 180
        Me.LabelPasswordSQLLocale.Text = "Password ..."
        Me.LabelPasswordSQLLocale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelUtenteSQLLocale
        '
        Me.LabelUtenteSQLLocale.BackColor = System.Drawing.Color.White
        Me.LabelUtenteSQLLocale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelUtenteSQLLocale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUtenteSQLLocale.ForeColor = System.Drawing.Color.Silver
        Me.LabelUtenteSQLLocale.Location = New System.Drawing.Point(6, 35)
        Me.LabelUtenteSQLLocale.Name = "LabelUtenteSQLLocale"
        Me.LabelUtenteSQLLocale.Size = New System.Drawing.Size(231, 18)
        Me.LabelUtenteSQLLocale.TabIndex = 179
        Me.LabelUtenteSQLLocale.Text = "Utente ..."
        Me.LabelUtenteSQLLocale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelIndirizzoSQLLocale
        '
        Me.LabelIndirizzoSQLLocale.BackColor = System.Drawing.Color.White
        Me.LabelIndirizzoSQLLocale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIndirizzoSQLLocale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIndirizzoSQLLocale.ForeColor = System.Drawing.Color.Silver
        Me.LabelIndirizzoSQLLocale.Location = New System.Drawing.Point(6, 13)
        Me.LabelIndirizzoSQLLocale.Name = "LabelIndirizzoSQLLocale"
        Me.LabelIndirizzoSQLLocale.Size = New System.Drawing.Size(192, 18)
        Me.LabelIndirizzoSQLLocale.TabIndex = 178
        Me.LabelIndirizzoSQLLocale.Text = "Indirizzo ..."
        Me.LabelIndirizzoSQLLocale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'IndirizzoSQLLocale
        '
        Me.IndirizzoSQLLocale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoSQLLocale.Location = New System.Drawing.Point(5, 12)
        Me.IndirizzoSQLLocale.Name = "IndirizzoSQLLocale"
        Me.IndirizzoSQLLocale.Size = New System.Drawing.Size(198, 21)
        Me.IndirizzoSQLLocale.TabIndex = 0
        Me.IndirizzoSQLLocale.TabStop = False
        '
        'UtenteSQLLocale
        '
        Me.UtenteSQLLocale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UtenteSQLLocale.Location = New System.Drawing.Point(5, 34)
        Me.UtenteSQLLocale.Name = "UtenteSQLLocale"
        Me.UtenteSQLLocale.Size = New System.Drawing.Size(237, 21)
        Me.UtenteSQLLocale.TabIndex = 3
        Me.UtenteSQLLocale.TabStop = False
        '
        'PortaSQLLocale
        '
        Me.PortaSQLLocale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortaSQLLocale.Location = New System.Drawing.Point(204, 12)
        Me.PortaSQLLocale.Name = "PortaSQLLocale"
        Me.PortaSQLLocale.Size = New System.Drawing.Size(38, 21)
        Me.PortaSQLLocale.TabIndex = 1
        Me.PortaSQLLocale.TabStop = False
        '
        'PasswordSQLLocale
        '
        Me.PasswordSQLLocale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordSQLLocale.Location = New System.Drawing.Point(243, 34)
        Me.PasswordSQLLocale.Name = "PasswordSQLLocale"
        Me.PasswordSQLLocale.Size = New System.Drawing.Size(137, 21)
        Me.PasswordSQLLocale.TabIndex = 3
        Me.PasswordSQLLocale.TabStop = False
        '
        'NomeDatabaseSQLLocale
        '
        Me.NomeDatabaseSQLLocale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeDatabaseSQLLocale.Location = New System.Drawing.Point(243, 12)
        Me.NomeDatabaseSQLLocale.Name = "NomeDatabaseSQLLocale"
        Me.NomeDatabaseSQLLocale.Size = New System.Drawing.Size(137, 21)
        Me.NomeDatabaseSQLLocale.TabIndex = 2
        Me.NomeDatabaseSQLLocale.TabStop = False
        '
        'GroupBoxParametriCloud
        '
        Me.GroupBoxParametriCloud.Controls.Add(Me.LabelCloudCode)
        Me.GroupBoxParametriCloud.Controls.Add(Me.LabelPasswordCloud)
        Me.GroupBoxParametriCloud.Controls.Add(Me.PasswordAccessoCloud)
        Me.GroupBoxParametriCloud.Controls.Add(Me.CloudCode)
        Me.GroupBoxParametriCloud.Location = New System.Drawing.Point(6, 128)
        Me.GroupBoxParametriCloud.Name = "GroupBoxParametriCloud"
        Me.GroupBoxParametriCloud.Size = New System.Drawing.Size(385, 61)
        Me.GroupBoxParametriCloud.TabIndex = 173
        Me.GroupBoxParametriCloud.TabStop = False
        '
        'LabelCloudCode
        '
        Me.LabelCloudCode.BackColor = System.Drawing.Color.White
        Me.LabelCloudCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCloudCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCloudCode.ForeColor = System.Drawing.Color.Silver
        Me.LabelCloudCode.Location = New System.Drawing.Point(6, 13)
        Me.LabelCloudCode.Name = "LabelCloudCode"
        Me.LabelCloudCode.Size = New System.Drawing.Size(373, 18)
        Me.LabelCloudCode.TabIndex = 174
        Me.LabelCloudCode.Text = "Cloud Code ..."
        Me.LabelCloudCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPasswordCloud
        '
        Me.LabelPasswordCloud.BackColor = System.Drawing.Color.White
        Me.LabelPasswordCloud.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPasswordCloud.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPasswordCloud.ForeColor = System.Drawing.Color.Silver
        Me.LabelPasswordCloud.Location = New System.Drawing.Point(6, 35)
        Me.LabelPasswordCloud.Name = "LabelPasswordCloud"
        Me.LabelPasswordCloud.Size = New System.Drawing.Size(373, 18)
        Me.LabelPasswordCloud.TabIndex = 175
        Me.LabelPasswordCloud.Text = "Password ..."
        Me.LabelPasswordCloud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordAccessoCloud
        '
        Me.PasswordAccessoCloud.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordAccessoCloud.Location = New System.Drawing.Point(5, 34)
        Me.PasswordAccessoCloud.Name = "PasswordAccessoCloud"
        Me.PasswordAccessoCloud.Size = New System.Drawing.Size(376, 21)
        Me.PasswordAccessoCloud.TabIndex = 155
        Me.PasswordAccessoCloud.TabStop = False
        '
        'CloudCode
        '
        Me.CloudCode.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloudCode.Location = New System.Drawing.Point(5, 12)
        Me.CloudCode.Name = "CloudCode"
        Me.CloudCode.Size = New System.Drawing.Size(376, 21)
        Me.CloudCode.TabIndex = 176
        Me.CloudCode.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Account)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Password)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(4, 57)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(397, 108)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Account
        '
        Me.Account.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Account.BackColor = System.Drawing.Color.White
        Me.Account.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Account.Location = New System.Drawing.Point(2, 34)
        Me.Account.MaxLength = 100
        Me.Account.Name = "Account"
        Me.Account.Size = New System.Drawing.Size(393, 21)
        Me.Account.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(2, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(393, 23)
        Me.Label4.TabIndex = 274
        Me.Label4.Text = "Password"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(2, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(393, 23)
        Me.Label5.TabIndex = 273
        Me.Label5.Text = "Account"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Password
        '
        Me.Password.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Password.BackColor = System.Drawing.Color.White
        Me.Password.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Password.Location = New System.Drawing.Point(2, 83)
        Me.Password.MaxLength = 100
        Me.Password.Name = "Password"
        Me.Password.Size = New System.Drawing.Size(393, 21)
        Me.Password.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Importa)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(4, 402)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(397, 81)
        Me.GroupBox3.TabIndex = 281
        Me.GroupBox3.TabStop = False
        '
        'Importa
        '
        Me.Importa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Importa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Importa.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Importa.Location = New System.Drawing.Point(3, 10)
        Me.Importa.Name = "Importa"
        Me.Importa.Size = New System.Drawing.Size(391, 67)
        Me.Importa.TabIndex = 178
        Me.Importa.TabStop = False
        Me.Importa.Text = "Importa"
        Me.Importa.UseVisualStyleBackColor = True
        '
        'LabelTotaleRecord
        '
        Me.LabelTotaleRecord.AutoSize = True
        Me.LabelTotaleRecord.Location = New System.Drawing.Point(105, 17)
        Me.LabelTotaleRecord.Name = "LabelTotaleRecord"
        Me.LabelTotaleRecord.Size = New System.Drawing.Size(16, 15)
        Me.LabelTotaleRecord.TabIndex = 282
        Me.LabelTotaleRecord.Text = "..."
        '
        'GrigliaTabelleDBati
        '
        Me.GrigliaTabelleDBati.AllowUserToAddRows = False
        Me.GrigliaTabelleDBati.AllowUserToDeleteRows = False
        Me.GrigliaTabelleDBati.AllowUserToResizeColumns = False
        Me.GrigliaTabelleDBati.AllowUserToResizeRows = False
        Me.GrigliaTabelleDBati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaTabelleDBati.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaTabelleDBati.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTabelleDBati.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.GrigliaTabelleDBati.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaTabelleDBati.ColumnHeadersVisible = False
        Me.GrigliaTabelleDBati.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTabelleDBati.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrigliaTabelleDBati.Location = New System.Drawing.Point(4, 11)
        Me.GrigliaTabelleDBati.MultiSelect = False
        Me.GrigliaTabelleDBati.Name = "GrigliaTabelleDBati"
        Me.GrigliaTabelleDBati.RowHeadersVisible = False
        Me.GrigliaTabelleDBati.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrigliaTabelleDBati.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTabelleDBati.Size = New System.Drawing.Size(289, 290)
        Me.GrigliaTabelleDBati.TabIndex = 283
        Me.GrigliaTabelleDBati.TabStop = False
        '
        'GrigliaTabelleDBFile
        '
        Me.GrigliaTabelleDBFile.AllowUserToAddRows = False
        Me.GrigliaTabelleDBFile.AllowUserToDeleteRows = False
        Me.GrigliaTabelleDBFile.AllowUserToResizeColumns = False
        Me.GrigliaTabelleDBFile.AllowUserToResizeRows = False
        Me.GrigliaTabelleDBFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaTabelleDBFile.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaTabelleDBFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaTabelleDBFile.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.GrigliaTabelleDBFile.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaTabelleDBFile.ColumnHeadersVisible = False
        Me.GrigliaTabelleDBFile.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTabelleDBFile.GridColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GrigliaTabelleDBFile.Location = New System.Drawing.Point(4, 306)
        Me.GrigliaTabelleDBFile.MultiSelect = False
        Me.GrigliaTabelleDBFile.Name = "GrigliaTabelleDBFile"
        Me.GrigliaTabelleDBFile.RowHeadersVisible = False
        Me.GrigliaTabelleDBFile.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrigliaTabelleDBFile.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTabelleDBFile.Size = New System.Drawing.Size(289, 91)
        Me.GrigliaTabelleDBFile.TabIndex = 284
        Me.GrigliaTabelleDBFile.TabStop = False
        '
        'ImmagineCopiaInCorso
        '
        Me.ImmagineCopiaInCorso.Image = CType(resources.GetObject("ImmagineCopiaInCorso.Image"), System.Drawing.Image)
        Me.ImmagineCopiaInCorso.Location = New System.Drawing.Point(63, 11)
        Me.ImmagineCopiaInCorso.Name = "ImmagineCopiaInCorso"
        Me.ImmagineCopiaInCorso.Size = New System.Drawing.Size(20, 20)
        Me.ImmagineCopiaInCorso.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineCopiaInCorso.TabIndex = 287
        Me.ImmagineCopiaInCorso.TabStop = False
        '
        'ImmagineSelezione
        '
        Me.ImmagineSelezione.Image = CType(resources.GetObject("ImmagineSelezione.Image"), System.Drawing.Image)
        Me.ImmagineSelezione.Location = New System.Drawing.Point(11, 11)
        Me.ImmagineSelezione.Name = "ImmagineSelezione"
        Me.ImmagineSelezione.Size = New System.Drawing.Size(20, 20)
        Me.ImmagineSelezione.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineSelezione.TabIndex = 286
        Me.ImmagineSelezione.TabStop = False
        '
        'ImmagineBianca
        '
        Me.ImmagineBianca.Image = CType(resources.GetObject("ImmagineBianca.Image"), System.Drawing.Image)
        Me.ImmagineBianca.Location = New System.Drawing.Point(37, 11)
        Me.ImmagineBianca.Name = "ImmagineBianca"
        Me.ImmagineBianca.Size = New System.Drawing.Size(20, 20)
        Me.ImmagineBianca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineBianca.TabIndex = 285
        Me.ImmagineBianca.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 11)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(289, 13)
        Me.ProgressBar1.TabIndex = 288
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ProgressBar1)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(405, 454)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(297, 29)
        Me.GroupBox4.TabIndex = 289
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GrigliaTabelleDBati)
        Me.GroupBox5.Controls.Add(Me.GrigliaTabelleDBFile)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Location = New System.Drawing.Point(405, 57)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(297, 402)
        Me.GroupBox5.TabIndex = 290
        Me.GroupBox5.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ColoreInfo)
        Me.GroupBox6.Controls.Add(Me.ImmagineSelezione)
        Me.GroupBox6.Controls.Add(Me.ImmagineBianca)
        Me.GroupBox6.Controls.Add(Me.ImmagineCopiaInCorso)
        Me.GroupBox6.Controls.Add(Me.LabelTotaleRecord)
        Me.GroupBox6.Location = New System.Drawing.Point(130, 492)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(259, 48)
        Me.GroupBox6.TabIndex = 291
        Me.GroupBox6.TabStop = False
        '
        'ColoreInfo
        '
        Me.ColoreInfo.BackColor = System.Drawing.SystemColors.Info
        Me.ColoreInfo.Location = New System.Drawing.Point(182, 20)
        Me.ColoreInfo.Name = "ColoreInfo"
        Me.ColoreInfo.Size = New System.Drawing.Size(38, 21)
        Me.ColoreInfo.TabIndex = 288
        Me.ColoreInfo.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Sblocca)
        Me.GroupBox7.Controls.Add(Me.PasswordSoftware)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Location = New System.Drawing.Point(4, -5)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(698, 66)
        Me.GroupBox7.TabIndex = 292
        Me.GroupBox7.TabStop = False
        '
        'Sblocca
        '
        Me.Sblocca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sblocca.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sblocca.Location = New System.Drawing.Point(658, 33)
        Me.Sblocca.Name = "Sblocca"
        Me.Sblocca.Size = New System.Drawing.Size(39, 31)
        Me.Sblocca.TabIndex = 274
        Me.Sblocca.Text = "<!>"
        Me.Sblocca.UseVisualStyleBackColor = True
        '
        'PasswordSoftware
        '
        Me.PasswordSoftware.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PasswordSoftware.BackColor = System.Drawing.Color.White
        Me.PasswordSoftware.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordSoftware.Location = New System.Drawing.Point(2, 34)
        Me.PasswordSoftware.MaxLength = 100
        Me.PasswordSoftware.Name = "PasswordSoftware"
        Me.PasswordSoftware.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordSoftware.Size = New System.Drawing.Size(656, 29)
        Me.PasswordSoftware.TabIndex = 0
        Me.PasswordSoftware.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.DarkGray
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(2, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(694, 23)
        Me.Label7.TabIndex = 273
        Me.Label7.Text = "PASSWORD"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ControllaCodiciDuplicati)
        Me.GroupBox8.Enabled = False
        Me.GroupBox8.Location = New System.Drawing.Point(4, 349)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(397, 57)
        Me.GroupBox8.TabIndex = 293
        Me.GroupBox8.TabStop = False
        '
        'ControllaCodiciDuplicati
        '
        Me.ControllaCodiciDuplicati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ControllaCodiciDuplicati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ControllaCodiciDuplicati.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ControllaCodiciDuplicati.Location = New System.Drawing.Point(3, 10)
        Me.ControllaCodiciDuplicati.Name = "ControllaCodiciDuplicati"
        Me.ControllaCodiciDuplicati.Size = New System.Drawing.Size(391, 43)
        Me.ControllaCodiciDuplicati.TabIndex = 178
        Me.ControllaCodiciDuplicati.TabStop = False
        Me.ControllaCodiciDuplicati.Text = "Controlla Codici Duplicati"
        Me.ControllaCodiciDuplicati.UseVisualStyleBackColor = True
        '
        'MeltaRix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(707, 487)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox3)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(723, 526)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(723, 526)
        Me.Name = "MeltaRix"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MeltaRix  -  v4"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBoxParametriAccess.ResumeLayout(False)
        Me.GroupBoxParametriAccess.PerformLayout()
        Me.GroupBoxParametriSQLServer.ResumeLayout(False)
        Me.GroupBoxParametriSQLServer.PerformLayout()
        Me.GroupBoxParametriCloud.ResumeLayout(False)
        Me.GroupBoxParametriCloud.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GrigliaTabelleDBati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaTabelleDBFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineCopiaInCorso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineSelezione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineBianca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
