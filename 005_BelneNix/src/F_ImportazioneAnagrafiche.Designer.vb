<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_ImportazioneAnagrafiche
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_ImportazioneAnagrafiche))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TipoImportazione = New System.Windows.Forms.ComboBox()
        Me.GroupBoxSelezioneFile = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FileDaImportare = New System.Windows.Forms.TextBox()
        Me.SelezionaFile = New System.Windows.Forms.Button()
        Me.GroupBoxNomeFoglio = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.NomeFoglio = New System.Windows.Forms.ComboBox()
        Me.GroupBoxTipoAnagrafica = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ImportaComeClienti = New System.Windows.Forms.CheckBox()
        Me.ImportaComeFornitori = New System.Windows.Forms.CheckBox()
        Me.GroupBoxConfigurazione = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NomeConfigurazione = New System.Windows.Forms.ComboBox()
        Me.SalvaConfigurazione = New System.Windows.Forms.Button()
        Me.CancellaConfigurazione = New System.Windows.Forms.Button()
        Me.GroupBoxAssociazioni = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GrigliaAssociazioni = New System.Windows.Forms.DataGridView()
        Me.GroupBoxAnteprima = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LabelTotaleRighe = New System.Windows.Forms.Label()
        Me.GrigliaAnteprimaExcel = New System.Windows.Forms.DataGridView()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Importa = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxSelezioneFile.SuspendLayout()
        Me.GroupBoxNomeFoglio.SuspendLayout()
        Me.GroupBoxTipoAnagrafica.SuspendLayout()
        Me.GroupBoxConfigurazione.SuspendLayout()
        Me.GroupBoxAssociazioni.SuspendLayout()
        Me.GroupBoxAnteprima.SuspendLayout()
        CType(Me.GrigliaAssociazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaAnteprimaExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TipoImportazione)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 52)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(2, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 16)
        Me.Label1.TabIndex = 269
        Me.Label1.Text = "Tipo Importazione"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TipoImportazione
        '
        Me.TipoImportazione.BackColor = System.Drawing.Color.White
        Me.TipoImportazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoImportazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoImportazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoImportazione.FormattingEnabled = True
        Me.TipoImportazione.IntegralHeight = False
        Me.TipoImportazione.Items.AddRange(New Object() {"Clienti / Fornitori", "Articoli"})
        Me.TipoImportazione.Location = New System.Drawing.Point(2, 25)
        Me.TipoImportazione.Name = "TipoImportazione"
        Me.TipoImportazione.Size = New System.Drawing.Size(296, 23)
        Me.TipoImportazione.TabIndex = 0
        '
        'GroupBoxSelezioneFile
        '
        Me.GroupBoxSelezioneFile.Controls.Add(Me.Label4)
        Me.GroupBoxSelezioneFile.Controls.Add(Me.FileDaImportare)
        Me.GroupBoxSelezioneFile.Controls.Add(Me.SelezionaFile)
        Me.GroupBoxSelezioneFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSelezioneFile.Location = New System.Drawing.Point(308, 54)
        Me.GroupBoxSelezioneFile.Name = "GroupBoxSelezioneFile"
        Me.GroupBoxSelezioneFile.Size = New System.Drawing.Size(490, 52)
        Me.GroupBoxSelezioneFile.TabIndex = 1
        Me.GroupBoxSelezioneFile.TabStop = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(2, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(484, 16)
        Me.Label4.TabIndex = 269
        Me.Label4.Text = "Seleziona File Excel"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FileDaImportare
        '
        Me.FileDaImportare.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FileDaImportare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileDaImportare.Location = New System.Drawing.Point(2, 26)
        Me.FileDaImportare.Name = "FileDaImportare"
        Me.FileDaImportare.ReadOnly = True
        Me.FileDaImportare.Size = New System.Drawing.Size(455, 21)
        Me.FileDaImportare.TabIndex = 0
        '
        'SelezionaFile
        '
        Me.SelezionaFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaFile.Location = New System.Drawing.Point(457, 25)
        Me.SelezionaFile.Name = "SelezionaFile"
        Me.SelezionaFile.Size = New System.Drawing.Size(30, 23)
        Me.SelezionaFile.TabIndex = 1
        Me.SelezionaFile.Text = "..."
        Me.SelezionaFile.UseVisualStyleBackColor = True
        '
        'GroupBoxNomeFoglio
        '
        Me.GroupBoxNomeFoglio.Controls.Add(Me.Label2)
        Me.GroupBoxNomeFoglio.Controls.Add(Me.NomeFoglio)
        Me.GroupBoxNomeFoglio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxNomeFoglio.Location = New System.Drawing.Point(802, 54)
        Me.GroupBoxNomeFoglio.Name = "GroupBoxNomeFoglio"
        Me.GroupBoxNomeFoglio.Size = New System.Drawing.Size(194, 52)
        Me.GroupBoxNomeFoglio.TabIndex = 2
        Me.GroupBoxNomeFoglio.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(2, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 16)
        Me.Label2.TabIndex = 269
        Me.Label2.Text = "Nome Foglio"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NomeFoglio
        '
        Me.NomeFoglio.BackColor = System.Drawing.Color.White
        Me.NomeFoglio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NomeFoglio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NomeFoglio.Enabled = False
        Me.NomeFoglio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeFoglio.FormattingEnabled = True
        Me.NomeFoglio.IntegralHeight = False
        Me.NomeFoglio.Location = New System.Drawing.Point(2, 25)
        Me.NomeFoglio.Name = "NomeFoglio"
        Me.NomeFoglio.Size = New System.Drawing.Size(190, 23)
        Me.NomeFoglio.TabIndex = 0
        '
        'GroupBoxTipoAnagrafica
        '
        Me.GroupBoxTipoAnagrafica.Controls.Add(Me.Label3)
        Me.GroupBoxTipoAnagrafica.Controls.Add(Me.ImportaComeClienti)
        Me.GroupBoxTipoAnagrafica.Controls.Add(Me.ImportaComeFornitori)
        Me.GroupBoxTipoAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTipoAnagrafica.Location = New System.Drawing.Point(4, 108)
        Me.GroupBoxTipoAnagrafica.Name = "GroupBoxTipoAnagrafica"
        Me.GroupBoxTipoAnagrafica.Size = New System.Drawing.Size(300, 52)
        Me.GroupBoxTipoAnagrafica.TabIndex = 3
        Me.GroupBoxTipoAnagrafica.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(2, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 16)
        Me.Label3.TabIndex = 269
        Me.Label3.Text = "Importa come"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImportaComeClienti
        '
        Me.ImportaComeClienti.Checked = True
        Me.ImportaComeClienti.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ImportaComeClienti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImportaComeClienti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportaComeClienti.ForeColor = System.Drawing.Color.Gray
        Me.ImportaComeClienti.Location = New System.Drawing.Point(6, 28)
        Me.ImportaComeClienti.Name = "ImportaComeClienti"
        Me.ImportaComeClienti.Size = New System.Drawing.Size(110, 19)
        Me.ImportaComeClienti.TabIndex = 0
        Me.ImportaComeClienti.Text = "Clienti"
        Me.ImportaComeClienti.UseVisualStyleBackColor = True
        '
        'ImportaComeFornitori
        '
        Me.ImportaComeFornitori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImportaComeFornitori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportaComeFornitori.ForeColor = System.Drawing.Color.Gray
        Me.ImportaComeFornitori.Location = New System.Drawing.Point(120, 28)
        Me.ImportaComeFornitori.Name = "ImportaComeFornitori"
        Me.ImportaComeFornitori.Size = New System.Drawing.Size(110, 19)
        Me.ImportaComeFornitori.TabIndex = 1
        Me.ImportaComeFornitori.Text = "Fornitori"
        Me.ImportaComeFornitori.UseVisualStyleBackColor = True
        '
        'GroupBoxConfigurazione
        '
        Me.GroupBoxConfigurazione.Controls.Add(Me.Label5)
        Me.GroupBoxConfigurazione.Controls.Add(Me.NomeConfigurazione)
        Me.GroupBoxConfigurazione.Controls.Add(Me.SalvaConfigurazione)
        Me.GroupBoxConfigurazione.Controls.Add(Me.CancellaConfigurazione)
        Me.GroupBoxConfigurazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxConfigurazione.Location = New System.Drawing.Point(308, 108)
        Me.GroupBoxConfigurazione.Name = "GroupBoxConfigurazione"
        Me.GroupBoxConfigurazione.Size = New System.Drawing.Size(688, 52)
        Me.GroupBoxConfigurazione.TabIndex = 4
        Me.GroupBoxConfigurazione.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(2, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(684, 16)
        Me.Label5.TabIndex = 269
        Me.Label5.Text = "Configurazione colonne"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NomeConfigurazione
        '
        Me.NomeConfigurazione.BackColor = System.Drawing.Color.White
        Me.NomeConfigurazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NomeConfigurazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeConfigurazione.FormattingEnabled = True
        Me.NomeConfigurazione.IntegralHeight = False
        Me.NomeConfigurazione.Location = New System.Drawing.Point(2, 25)
        Me.NomeConfigurazione.Name = "NomeConfigurazione"
        Me.NomeConfigurazione.Size = New System.Drawing.Size(480, 23)
        Me.NomeConfigurazione.TabIndex = 0
        '
        'SalvaConfigurazione
        '
        Me.SalvaConfigurazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SalvaConfigurazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalvaConfigurazione.Location = New System.Drawing.Point(486, 24)
        Me.SalvaConfigurazione.Name = "SalvaConfigurazione"
        Me.SalvaConfigurazione.Size = New System.Drawing.Size(98, 25)
        Me.SalvaConfigurazione.TabIndex = 1
        Me.SalvaConfigurazione.Text = "Salva"
        Me.SalvaConfigurazione.UseVisualStyleBackColor = True
        '
        'CancellaConfigurazione
        '
        Me.CancellaConfigurazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaConfigurazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaConfigurazione.Location = New System.Drawing.Point(586, 24)
        Me.CancellaConfigurazione.Name = "CancellaConfigurazione"
        Me.CancellaConfigurazione.Size = New System.Drawing.Size(98, 25)
        Me.CancellaConfigurazione.TabIndex = 2
        Me.CancellaConfigurazione.Text = "Cancella"
        Me.CancellaConfigurazione.UseVisualStyleBackColor = True
        '
        'GroupBoxAssociazioni
        '
        Me.GroupBoxAssociazioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxAssociazioni.Controls.Add(Me.Label6)
        Me.GroupBoxAssociazioni.Controls.Add(Me.GrigliaAssociazioni)
        Me.GroupBoxAssociazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAssociazioni.Location = New System.Drawing.Point(4, 162)
        Me.GroupBoxAssociazioni.Name = "GroupBoxAssociazioni"
        Me.GroupBoxAssociazioni.Size = New System.Drawing.Size(300, 474)
        Me.GroupBoxAssociazioni.TabIndex = 5
        Me.GroupBoxAssociazioni.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(2, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(296, 16)
        Me.Label6.TabIndex = 269
        Me.Label6.Text = "Colonne del file / Campi"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrigliaAssociazioni
        '
        Me.GrigliaAssociazioni.AllowUserToAddRows = False
        Me.GrigliaAssociazioni.AllowUserToDeleteRows = False
        Me.GrigliaAssociazioni.AllowUserToResizeRows = False
        Me.GrigliaAssociazioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaAssociazioni.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaAssociazioni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaAssociazioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaAssociazioni.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaAssociazioni.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GrigliaAssociazioni.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaAssociazioni.Location = New System.Drawing.Point(2, 26)
        Me.GrigliaAssociazioni.MultiSelect = False
        Me.GrigliaAssociazioni.Name = "GrigliaAssociazioni"
        Me.GrigliaAssociazioni.RowHeadersVisible = False
        Me.GrigliaAssociazioni.Size = New System.Drawing.Size(296, 445)
        Me.GrigliaAssociazioni.TabIndex = 0
        Me.GrigliaAssociazioni.TabStop = False
        '
        'GroupBoxAnteprima
        '
        Me.GroupBoxAnteprima.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxAnteprima.Controls.Add(Me.LabelTotaleRighe)
        Me.GroupBoxAnteprima.Controls.Add(Me.Label7)
        Me.GroupBoxAnteprima.Controls.Add(Me.GrigliaAnteprimaExcel)
        Me.GroupBoxAnteprima.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAnteprima.Location = New System.Drawing.Point(308, 162)
        Me.GroupBoxAnteprima.Name = "GroupBoxAnteprima"
        Me.GroupBoxAnteprima.Size = New System.Drawing.Size(688, 474)
        Me.GroupBoxAnteprima.TabIndex = 6
        Me.GroupBoxAnteprima.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(2, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(684, 16)
        Me.Label7.TabIndex = 269
        Me.Label7.Text = "Anteprima"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTotaleRighe
        '
        Me.LabelTotaleRighe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTotaleRighe.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelTotaleRighe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotaleRighe.ForeColor = System.Drawing.Color.DimGray
        Me.LabelTotaleRighe.Location = New System.Drawing.Point(434, 8)
        Me.LabelTotaleRighe.Name = "LabelTotaleRighe"
        Me.LabelTotaleRighe.Size = New System.Drawing.Size(250, 16)
        Me.LabelTotaleRighe.TabIndex = 270
        Me.LabelTotaleRighe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GrigliaAnteprimaExcel
        '
        Me.GrigliaAnteprimaExcel.AllowUserToAddRows = False
        Me.GrigliaAnteprimaExcel.AllowUserToDeleteRows = False
        Me.GrigliaAnteprimaExcel.AllowUserToResizeRows = False
        Me.GrigliaAnteprimaExcel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaAnteprimaExcel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaAnteprimaExcel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaAnteprimaExcel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaAnteprimaExcel.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaAnteprimaExcel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaAnteprimaExcel.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaAnteprimaExcel.Location = New System.Drawing.Point(2, 26)
        Me.GrigliaAnteprimaExcel.MultiSelect = False
        Me.GrigliaAnteprimaExcel.Name = "GrigliaAnteprimaExcel"
        Me.GrigliaAnteprimaExcel.RowHeadersVisible = False
        Me.GrigliaAnteprimaExcel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaAnteprimaExcel.Size = New System.Drawing.Size(684, 445)
        Me.GrigliaAnteprimaExcel.TabIndex = 0
        Me.GrigliaAnteprimaExcel.TabStop = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Importa})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1000, 50)
        Me.MenuStrip2.TabIndex = 570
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
        'Importa
        '
        Me.Importa.AutoSize = False
        Me.Importa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Importa.ForeColor = System.Drawing.Color.Black
        Me.Importa.Image = CType(resources.GetObject("Importa.Image"), System.Drawing.Image)
        Me.Importa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Importa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Importa.Name = "Importa"
        Me.Importa.Size = New System.Drawing.Size(100, 50)
        Me.Importa.Text = "Importa ..."
        Me.Importa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Importa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(530, 4)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(390, 43)
        Me.LabelMenuTitolo.TabIndex = 571
        Me.LabelMenuTitolo.Text = "» importazione ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1007, 6)
        Me.ProgressBarMenu.TabIndex = 573
        '
        'F_ImportazioneAnagrafiche
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxSelezioneFile)
        Me.Controls.Add(Me.GroupBoxNomeFoglio)
        Me.Controls.Add(Me.GroupBoxTipoAnagrafica)
        Me.Controls.Add(Me.GroupBoxConfigurazione)
        Me.Controls.Add(Me.GroupBoxAssociazioni)
        Me.Controls.Add(Me.GroupBoxAnteprima)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Name = "F_ImportazioneAnagrafiche"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importazione Clienti / Fornitori / Articoli"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBoxSelezioneFile.ResumeLayout(False)
        Me.GroupBoxNomeFoglio.ResumeLayout(False)
        Me.GroupBoxTipoAnagrafica.ResumeLayout(False)
        Me.GroupBoxConfigurazione.ResumeLayout(False)
        Me.GroupBoxAssociazioni.ResumeLayout(False)
        Me.GroupBoxAnteprima.ResumeLayout(False)
        CType(Me.GrigliaAssociazioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaAnteprimaExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TipoImportazione As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxSelezioneFile As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FileDaImportare As System.Windows.Forms.TextBox
    Friend WithEvents SelezionaFile As System.Windows.Forms.Button
    Friend WithEvents GroupBoxNomeFoglio As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NomeFoglio As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxTipoAnagrafica As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ImportaComeClienti As System.Windows.Forms.CheckBox
    Friend WithEvents ImportaComeFornitori As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxConfigurazione As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NomeConfigurazione As System.Windows.Forms.ComboBox
    Friend WithEvents SalvaConfigurazione As System.Windows.Forms.Button
    Friend WithEvents CancellaConfigurazione As System.Windows.Forms.Button
    Friend WithEvents GroupBoxAssociazioni As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GrigliaAssociazioni As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxAnteprima As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelTotaleRighe As System.Windows.Forms.Label
    Friend WithEvents GrigliaAnteprimaExcel As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Importa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
