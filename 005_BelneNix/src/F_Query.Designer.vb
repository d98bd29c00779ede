<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Query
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Query))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.LarghezzaColonneAutomatica = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GrigliaFunzioni = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PanelCopriQuery = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NomeQuery = New System.Windows.Forms.TextBox()
        Me.Query = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Nuova = New System.Windows.Forms.LinkLabel()
        Me.SalvaConNome = New System.Windows.Forms.LinkLabel()
        Me.Salva = New System.Windows.Forms.LinkLabel()
        Me.Esegui = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelComandoEseguito = New System.Windows.Forms.Label()
        Me.LabelNumeroRecord = New System.Windows.Forms.Label()
        Me.GroupBoxComandi = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VisualizzaComandi = New System.Windows.Forms.Button()
        Me.Elimina = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBoxCampiParametrici = New System.Windows.Forms.GroupBox()
        Me.Operatore4 = New System.Windows.Forms.ComboBox()
        Me.Operatore3 = New System.Windows.Forms.ComboBox()
        Me.Operatore2 = New System.Windows.Forms.ComboBox()
        Me.Operatore1 = New System.Windows.Forms.ComboBox()
        Me.TipoValore4 = New System.Windows.Forms.ComboBox()
        Me.TipoValore3 = New System.Windows.Forms.ComboBox()
        Me.TipoValore2 = New System.Windows.Forms.ComboBox()
        Me.TipoValore1 = New System.Windows.Forms.ComboBox()
        Me.Valore4 = New System.Windows.Forms.TextBox()
        Me.Valore3 = New System.Windows.Forms.TextBox()
        Me.Valore2 = New System.Windows.Forms.TextBox()
        Me.Valore1 = New System.Windows.Forms.TextBox()
        Me.NomeValore4 = New System.Windows.Forms.TextBox()
        Me.NomeValore3 = New System.Windows.Forms.TextBox()
        Me.NomeValore2 = New System.Windows.Forms.TextBox()
        Me.NomeValore1 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBoxComandi2 = New System.Windows.Forms.GroupBox()
        Me.TimerLabelComandoEseguito = New System.Windows.Forms.Timer(Me.components)
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.GrigliaFunzioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBoxComandi.SuspendLayout()
        Me.GroupBoxCampiParametrici.SuspendLayout()
        Me.GroupBoxComandi2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-6, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 299
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(1068, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(133, 43)
        Me.LabelMenuTitolo.TabIndex = 298
        Me.LabelMenuTitolo.Text = "< / ... >"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Esporta})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 297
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
        'Esporta
        '
        Me.Esporta.AutoSize = False
        Me.Esporta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Esporta.ForeColor = System.Drawing.Color.Black
        Me.Esporta.Image = CType(resources.GetObject("Esporta.Image"), System.Drawing.Image)
        Me.Esporta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Esporta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Esporta.Name = "Esporta"
        Me.Esporta.Size = New System.Drawing.Size(70, 50)
        Me.Esporta.Text = "Esporta"
        Me.Esporta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Esporta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.LarghezzaColonneAutomatica)
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Controls.Add(Me.Griglia)
        Me.GroupBox8.Location = New System.Drawing.Point(190, 202)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(1070, 459)
        Me.GroupBox8.TabIndex = 300
        Me.GroupBox8.TabStop = False
        '
        'LarghezzaColonneAutomatica
        '
        Me.LarghezzaColonneAutomatica.AutoSize = True
        Me.LarghezzaColonneAutomatica.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LarghezzaColonneAutomatica.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LarghezzaColonneAutomatica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LarghezzaColonneAutomatica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LarghezzaColonneAutomatica.ForeColor = System.Drawing.Color.Gray
        Me.LarghezzaColonneAutomatica.Location = New System.Drawing.Point(874, 9)
        Me.LarghezzaColonneAutomatica.Name = "LarghezzaColonneAutomatica"
        Me.LarghezzaColonneAutomatica.Size = New System.Drawing.Size(193, 19)
        Me.LarghezzaColonneAutomatica.TabIndex = 269
        Me.LarghezzaColonneAutomatica.Text = "Larghezza colonne automatica"
        Me.LarghezzaColonneAutomatica.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(2, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1066, 20)
        Me.Label1.TabIndex = 268
        Me.Label1.Text = "Risultato query"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Griglia.ColumnHeadersVisible = False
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
        Me.Griglia.Location = New System.Drawing.Point(2, 27)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(1066, 429)
        Me.Griglia.TabIndex = 146
        Me.Griglia.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.GrigliaFunzioni)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(181, 629)
        Me.GroupBox5.TabIndex = 301
        Me.GroupBox5.TabStop = False
        '
        'GrigliaFunzioni
        '
        Me.GrigliaFunzioni.AllowUserToAddRows = False
        Me.GrigliaFunzioni.AllowUserToDeleteRows = False
        Me.GrigliaFunzioni.AllowUserToResizeRows = False
        Me.GrigliaFunzioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaFunzioni.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaFunzioni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaFunzioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaFunzioni.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaFunzioni.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaFunzioni.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaFunzioni.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaFunzioni.Location = New System.Drawing.Point(2, 26)
        Me.GrigliaFunzioni.Name = "GrigliaFunzioni"
        Me.GrigliaFunzioni.RowHeadersVisible = False
        Me.GrigliaFunzioni.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaFunzioni.Size = New System.Drawing.Size(177, 600)
        Me.GrigliaFunzioni.TabIndex = 299
        Me.GrigliaFunzioni.TabStop = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(2, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(177, 16)
        Me.Label9.TabIndex = 267
        Me.Label9.Text = "Elenco Funzioni ..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.PanelCopriQuery)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.NomeQuery)
        Me.GroupBox1.Controls.Add(Me.Query)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(190, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(717, 123)
        Me.GroupBox1.TabIndex = 302
        Me.GroupBox1.TabStop = False
        '
        'PanelCopriQuery
        '
        Me.PanelCopriQuery.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCopriQuery.Location = New System.Drawing.Point(2, 47)
        Me.PanelCopriQuery.Name = "PanelCopriQuery"
        Me.PanelCopriQuery.Size = New System.Drawing.Size(713, 73)
        Me.PanelCopriQuery.TabIndex = 275
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(560, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 16)
        Me.Label6.TabIndex = 274
        Me.Label6.Text = "(es. alias ""Codice$TEXT"")"
        '
        'NomeQuery
        '
        Me.NomeQuery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NomeQuery.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NomeQuery.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeQuery.Location = New System.Drawing.Point(2, 25)
        Me.NomeQuery.Name = "NomeQuery"
        Me.NomeQuery.ReadOnly = True
        Me.NomeQuery.Size = New System.Drawing.Size(713, 21)
        Me.NomeQuery.TabIndex = 273
        '
        'Query
        '
        Me.Query.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Query.BackColor = System.Drawing.SystemColors.Info
        Me.Query.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Query.Location = New System.Drawing.Point(2, 47)
        Me.Query.Multiline = True
        Me.Query.Name = "Query"
        Me.Query.ReadOnly = True
        Me.Query.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Query.Size = New System.Drawing.Size(713, 73)
        Me.Query.TabIndex = 269
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(2, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(713, 16)
        Me.Label2.TabIndex = 268
        Me.Label2.Text = "Query da eseguire"
        '
        'Nuova
        '
        Me.Nuova.AutoSize = True
        Me.Nuova.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Nuova.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nuova.Location = New System.Drawing.Point(84, 11)
        Me.Nuova.Name = "Nuova"
        Me.Nuova.Size = New System.Drawing.Size(54, 15)
        Me.Nuova.TabIndex = 275
        Me.Nuova.TabStop = True
        Me.Nuova.Text = "Nuova ..."
        '
        'SalvaConNome
        '
        Me.SalvaConNome.AutoSize = True
        Me.SalvaConNome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SalvaConNome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalvaConNome.Location = New System.Drawing.Point(80, 10)
        Me.SalvaConNome.Name = "SalvaConNome"
        Me.SalvaConNome.Size = New System.Drawing.Size(109, 15)
        Me.SalvaConNome.TabIndex = 274
        Me.SalvaConNome.TabStop = True
        Me.SalvaConNome.Text = "Salva con Nome ..."
        '
        'Salva
        '
        Me.Salva.AutoSize = True
        Me.Salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Salva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Salva.Location = New System.Drawing.Point(10, 10)
        Me.Salva.Name = "Salva"
        Me.Salva.Size = New System.Drawing.Size(37, 15)
        Me.Salva.TabIndex = 272
        Me.Salva.TabStop = True
        Me.Salva.Text = "Salva"
        '
        'Esegui
        '
        Me.Esegui.AutoSize = True
        Me.Esegui.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Esegui.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Esegui.Location = New System.Drawing.Point(6, 11)
        Me.Esegui.Name = "Esegui"
        Me.Esegui.Size = New System.Drawing.Size(46, 15)
        Me.Esegui.TabIndex = 270
        Me.Esegui.TabStop = True
        Me.Esegui.Text = "Esegui"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LabelComandoEseguito)
        Me.GroupBox2.Controls.Add(Me.LabelNumeroRecord)
        Me.GroupBox2.Location = New System.Drawing.Point(190, 656)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1070, 27)
        Me.GroupBox2.TabIndex = 303
        Me.GroupBox2.TabStop = False
        '
        'LabelComandoEseguito
        '
        Me.LabelComandoEseguito.AutoSize = True
        Me.LabelComandoEseguito.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelComandoEseguito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelComandoEseguito.ForeColor = System.Drawing.Color.ForestGreen
        Me.LabelComandoEseguito.Location = New System.Drawing.Point(3, 9)
        Me.LabelComandoEseguito.Name = "LabelComandoEseguito"
        Me.LabelComandoEseguito.Size = New System.Drawing.Size(202, 15)
        Me.LabelComandoEseguito.TabIndex = 269
        Me.LabelComandoEseguito.Text = "Comando Eseguito Correttamente!"
        Me.LabelComandoEseguito.Visible = False
        '
        'LabelNumeroRecord
        '
        Me.LabelNumeroRecord.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNumeroRecord.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelNumeroRecord.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroRecord.ForeColor = System.Drawing.Color.Gray
        Me.LabelNumeroRecord.Location = New System.Drawing.Point(2, 8)
        Me.LabelNumeroRecord.Name = "LabelNumeroRecord"
        Me.LabelNumeroRecord.Size = New System.Drawing.Size(1066, 16)
        Me.LabelNumeroRecord.TabIndex = 268
        Me.LabelNumeroRecord.Text = "..."
        Me.LabelNumeroRecord.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxComandi
        '
        Me.GroupBoxComandi.Controls.Add(Me.Label3)
        Me.GroupBoxComandi.Controls.Add(Me.Nuova)
        Me.GroupBoxComandi.Controls.Add(Me.Esegui)
        Me.GroupBoxComandi.Location = New System.Drawing.Point(190, 174)
        Me.GroupBoxComandi.Name = "GroupBoxComandi"
        Me.GroupBoxComandi.Size = New System.Drawing.Size(149, 32)
        Me.GroupBoxComandi.TabIndex = 304
        Me.GroupBoxComandi.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(64, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(9, 13)
        Me.Label3.TabIndex = 277
        Me.Label3.Text = "|"
        '
        'VisualizzaComandi
        '
        Me.VisualizzaComandi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisualizzaComandi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaComandi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaComandi.Location = New System.Drawing.Point(342, 179)
        Me.VisualizzaComandi.Name = "VisualizzaComandi"
        Me.VisualizzaComandi.Size = New System.Drawing.Size(919, 27)
        Me.VisualizzaComandi.TabIndex = 305
        Me.VisualizzaComandi.Text = "Abilita Comandi"
        Me.VisualizzaComandi.UseVisualStyleBackColor = True
        '
        'Elimina
        '
        Me.Elimina.AutoSize = True
        Me.Elimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Elimina.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Elimina.Location = New System.Drawing.Point(222, 10)
        Me.Elimina.Name = "Elimina"
        Me.Elimina.Size = New System.Drawing.Size(49, 15)
        Me.Elimina.TabIndex = 276
        Me.Elimina.TabStop = True
        Me.Elimina.Text = "Elimina"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(59, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(9, 13)
        Me.Label4.TabIndex = 278
        Me.Label4.Text = "|"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(201, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(9, 13)
        Me.Label5.TabIndex = 279
        Me.Label5.Text = "|"
        '
        'GroupBoxCampiParametrici
        '
        Me.GroupBoxCampiParametrici.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.Operatore4)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.Operatore3)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.Operatore2)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.Operatore1)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.TipoValore4)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.TipoValore3)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.TipoValore2)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.TipoValore1)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.Valore4)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.Valore3)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.Valore2)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.Valore1)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.NomeValore4)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.NomeValore3)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.NomeValore2)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.NomeValore1)
        Me.GroupBoxCampiParametrici.Controls.Add(Me.Label7)
        Me.GroupBoxCampiParametrici.Location = New System.Drawing.Point(911, 55)
        Me.GroupBoxCampiParametrici.Name = "GroupBoxCampiParametrici"
        Me.GroupBoxCampiParametrici.Size = New System.Drawing.Size(349, 123)
        Me.GroupBoxCampiParametrici.TabIndex = 306
        Me.GroupBoxCampiParametrici.TabStop = False
        '
        'Operatore4
        '
        Me.Operatore4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Operatore4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Operatore4.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Operatore4.FormattingEnabled = True
        Me.Operatore4.Items.AddRange(New Object() {"", "=", ">", "<", "<>", ">=", "<="})
        Me.Operatore4.Location = New System.Drawing.Point(175, 97)
        Me.Operatore4.Name = "Operatore4"
        Me.Operatore4.Size = New System.Drawing.Size(42, 23)
        Me.Operatore4.TabIndex = 327
        Me.Operatore4.TabStop = False
        '
        'Operatore3
        '
        Me.Operatore3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Operatore3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Operatore3.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Operatore3.FormattingEnabled = True
        Me.Operatore3.Items.AddRange(New Object() {"", "=", ">", "<", "<>", ">=", "<="})
        Me.Operatore3.Location = New System.Drawing.Point(175, 73)
        Me.Operatore3.Name = "Operatore3"
        Me.Operatore3.Size = New System.Drawing.Size(42, 23)
        Me.Operatore3.TabIndex = 326
        Me.Operatore3.TabStop = False
        '
        'Operatore2
        '
        Me.Operatore2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Operatore2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Operatore2.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Operatore2.FormattingEnabled = True
        Me.Operatore2.Items.AddRange(New Object() {"", "=", ">", "<", "<>", ">=", "<="})
        Me.Operatore2.Location = New System.Drawing.Point(175, 49)
        Me.Operatore2.Name = "Operatore2"
        Me.Operatore2.Size = New System.Drawing.Size(42, 23)
        Me.Operatore2.TabIndex = 325
        Me.Operatore2.TabStop = False
        '
        'Operatore1
        '
        Me.Operatore1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Operatore1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Operatore1.Font = New System.Drawing.Font("MS Reference Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Operatore1.FormattingEnabled = True
        Me.Operatore1.Items.AddRange(New Object() {"", "=", ">", "<", "<>", ">=", "<="})
        Me.Operatore1.Location = New System.Drawing.Point(175, 25)
        Me.Operatore1.Name = "Operatore1"
        Me.Operatore1.Size = New System.Drawing.Size(42, 23)
        Me.Operatore1.TabIndex = 324
        Me.Operatore1.TabStop = False
        '
        'TipoValore4
        '
        Me.TipoValore4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoValore4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoValore4.Enabled = False
        Me.TipoValore4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoValore4.FormattingEnabled = True
        Me.TipoValore4.Items.AddRange(New Object() {"", "Integer", "Long", "Double", "String", "Date"})
        Me.TipoValore4.Location = New System.Drawing.Point(2, 97)
        Me.TipoValore4.Name = "TipoValore4"
        Me.TipoValore4.Size = New System.Drawing.Size(74, 23)
        Me.TipoValore4.TabIndex = 323
        Me.TipoValore4.TabStop = False
        '
        'TipoValore3
        '
        Me.TipoValore3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoValore3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoValore3.Enabled = False
        Me.TipoValore3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoValore3.FormattingEnabled = True
        Me.TipoValore3.Items.AddRange(New Object() {"", "Integer", "Long", "Double", "String", "Date"})
        Me.TipoValore3.Location = New System.Drawing.Point(2, 73)
        Me.TipoValore3.Name = "TipoValore3"
        Me.TipoValore3.Size = New System.Drawing.Size(74, 23)
        Me.TipoValore3.TabIndex = 322
        Me.TipoValore3.TabStop = False
        '
        'TipoValore2
        '
        Me.TipoValore2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoValore2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoValore2.Enabled = False
        Me.TipoValore2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoValore2.FormattingEnabled = True
        Me.TipoValore2.Items.AddRange(New Object() {"", "Integer", "Long", "Double", "String", "Date"})
        Me.TipoValore2.Location = New System.Drawing.Point(2, 49)
        Me.TipoValore2.Name = "TipoValore2"
        Me.TipoValore2.Size = New System.Drawing.Size(74, 23)
        Me.TipoValore2.TabIndex = 321
        Me.TipoValore2.TabStop = False
        '
        'TipoValore1
        '
        Me.TipoValore1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoValore1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoValore1.Enabled = False
        Me.TipoValore1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoValore1.FormattingEnabled = True
        Me.TipoValore1.Items.AddRange(New Object() {"", "Integer", "Long", "Double", "String", "Date"})
        Me.TipoValore1.Location = New System.Drawing.Point(2, 25)
        Me.TipoValore1.Name = "TipoValore1"
        Me.TipoValore1.Size = New System.Drawing.Size(74, 23)
        Me.TipoValore1.TabIndex = 320
        Me.TipoValore1.TabStop = False
        '
        'Valore4
        '
        Me.Valore4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Valore4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Valore4.Location = New System.Drawing.Point(218, 97)
        Me.Valore4.MaxLength = 20
        Me.Valore4.Multiline = True
        Me.Valore4.Name = "Valore4"
        Me.Valore4.Size = New System.Drawing.Size(129, 23)
        Me.Valore4.TabIndex = 3
        '
        'Valore3
        '
        Me.Valore3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Valore3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Valore3.Location = New System.Drawing.Point(218, 73)
        Me.Valore3.MaxLength = 20
        Me.Valore3.Multiline = True
        Me.Valore3.Name = "Valore3"
        Me.Valore3.Size = New System.Drawing.Size(129, 23)
        Me.Valore3.TabIndex = 2
        '
        'Valore2
        '
        Me.Valore2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Valore2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Valore2.Location = New System.Drawing.Point(218, 49)
        Me.Valore2.MaxLength = 20
        Me.Valore2.Multiline = True
        Me.Valore2.Name = "Valore2"
        Me.Valore2.Size = New System.Drawing.Size(129, 23)
        Me.Valore2.TabIndex = 1
        '
        'Valore1
        '
        Me.Valore1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Valore1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Valore1.Location = New System.Drawing.Point(218, 25)
        Me.Valore1.MaxLength = 20
        Me.Valore1.Multiline = True
        Me.Valore1.Name = "Valore1"
        Me.Valore1.Size = New System.Drawing.Size(129, 23)
        Me.Valore1.TabIndex = 0
        '
        'NomeValore4
        '
        Me.NomeValore4.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NomeValore4.Enabled = False
        Me.NomeValore4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeValore4.Location = New System.Drawing.Point(77, 97)
        Me.NomeValore4.MaxLength = 50
        Me.NomeValore4.Multiline = True
        Me.NomeValore4.Name = "NomeValore4"
        Me.NomeValore4.Size = New System.Drawing.Size(97, 23)
        Me.NomeValore4.TabIndex = 311
        Me.NomeValore4.TabStop = False
        '
        'NomeValore3
        '
        Me.NomeValore3.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NomeValore3.Enabled = False
        Me.NomeValore3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeValore3.Location = New System.Drawing.Point(77, 73)
        Me.NomeValore3.MaxLength = 50
        Me.NomeValore3.Multiline = True
        Me.NomeValore3.Name = "NomeValore3"
        Me.NomeValore3.Size = New System.Drawing.Size(97, 23)
        Me.NomeValore3.TabIndex = 310
        Me.NomeValore3.TabStop = False
        '
        'NomeValore2
        '
        Me.NomeValore2.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NomeValore2.Enabled = False
        Me.NomeValore2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeValore2.Location = New System.Drawing.Point(77, 49)
        Me.NomeValore2.MaxLength = 50
        Me.NomeValore2.Multiline = True
        Me.NomeValore2.Name = "NomeValore2"
        Me.NomeValore2.Size = New System.Drawing.Size(97, 23)
        Me.NomeValore2.TabIndex = 309
        Me.NomeValore2.TabStop = False
        '
        'NomeValore1
        '
        Me.NomeValore1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.NomeValore1.Enabled = False
        Me.NomeValore1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeValore1.Location = New System.Drawing.Point(77, 25)
        Me.NomeValore1.MaxLength = 50
        Me.NomeValore1.Multiline = True
        Me.NomeValore1.Name = "NomeValore1"
        Me.NomeValore1.Size = New System.Drawing.Size(97, 23)
        Me.NomeValore1.TabIndex = 308
        Me.NomeValore1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(2, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(345, 16)
        Me.Label7.TabIndex = 307
        Me.Label7.Text = "Tipo                / Nome                   / Oper.   / Valore"
        '
        'GroupBoxComandi2
        '
        Me.GroupBoxComandi2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxComandi2.Controls.Add(Me.Salva)
        Me.GroupBoxComandi2.Controls.Add(Me.Label5)
        Me.GroupBoxComandi2.Controls.Add(Me.SalvaConNome)
        Me.GroupBoxComandi2.Controls.Add(Me.Label4)
        Me.GroupBoxComandi2.Controls.Add(Me.Elimina)
        Me.GroupBoxComandi2.Location = New System.Drawing.Point(345, 174)
        Me.GroupBoxComandi2.Name = "GroupBoxComandi2"
        Me.GroupBoxComandi2.Size = New System.Drawing.Size(915, 32)
        Me.GroupBoxComandi2.TabIndex = 307
        Me.GroupBoxComandi2.TabStop = False
        Me.GroupBoxComandi2.Visible = False
        '
        'TimerLabelComandoEseguito
        '
        Me.TimerLabelComandoEseguito.Enabled = True
        Me.TimerLabelComandoEseguito.Interval = 1500
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'F_Query
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.VisualizzaComandi)
        Me.Controls.Add(Me.GroupBoxCampiParametrici)
        Me.Controls.Add(Me.GroupBoxComandi)
        Me.Controls.Add(Me.GroupBoxComandi2)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox2)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_Query"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "< / ... > Personalizzazioni ..."
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.GrigliaFunzioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBoxComandi.ResumeLayout(False)
        Me.GroupBoxComandi.PerformLayout()
        Me.GroupBoxCampiParametrici.ResumeLayout(False)
        Me.GroupBoxCampiParametrici.PerformLayout()
        Me.GroupBoxComandi2.ResumeLayout(False)
        Me.GroupBoxComandi2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaFunzioni As System.Windows.Forms.DataGridView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Query As System.Windows.Forms.TextBox
    Friend WithEvents Salva As System.Windows.Forms.LinkLabel
    Friend WithEvents Esegui As System.Windows.Forms.LinkLabel
    Friend WithEvents SalvaConNome As System.Windows.Forms.LinkLabel
    Friend WithEvents NomeQuery As System.Windows.Forms.TextBox
    Friend WithEvents Nuova As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelNumeroRecord As System.Windows.Forms.Label
    Friend WithEvents GroupBoxComandi As System.Windows.Forms.GroupBox
    Friend WithEvents VisualizzaComandi As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Elimina As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBoxCampiParametrici As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NomeValore3 As System.Windows.Forms.TextBox
    Friend WithEvents NomeValore2 As System.Windows.Forms.TextBox
    Friend WithEvents NomeValore1 As System.Windows.Forms.TextBox
    Friend WithEvents Valore4 As System.Windows.Forms.TextBox
    Friend WithEvents Valore3 As System.Windows.Forms.TextBox
    Friend WithEvents Valore2 As System.Windows.Forms.TextBox
    Friend WithEvents Valore1 As System.Windows.Forms.TextBox
    Friend WithEvents NomeValore4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxComandi2 As System.Windows.Forms.GroupBox
    Friend WithEvents TipoValore1 As System.Windows.Forms.ComboBox
    Friend WithEvents TipoValore4 As System.Windows.Forms.ComboBox
    Friend WithEvents TipoValore3 As System.Windows.Forms.ComboBox
    Friend WithEvents TipoValore2 As System.Windows.Forms.ComboBox
    Friend WithEvents Operatore1 As System.Windows.Forms.ComboBox
    Friend WithEvents Operatore4 As System.Windows.Forms.ComboBox
    Friend WithEvents Operatore3 As System.Windows.Forms.ComboBox
    Friend WithEvents Operatore2 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelComandoEseguito As System.Windows.Forms.Label
    Friend WithEvents TimerLabelComandoEseguito As System.Windows.Forms.Timer
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PanelCopriQuery As System.Windows.Forms.Panel
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents LarghezzaColonneAutomatica As System.Windows.Forms.CheckBox
End Class
