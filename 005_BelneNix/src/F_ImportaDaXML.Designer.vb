<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_ImportaDaXML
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_ImportaDaXML))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBoxAnteprimaXML = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBoxSelezioneFileDaImportare = New System.Windows.Forms.GroupBox
        Me.LabelCopriPercorsoFile = New System.Windows.Forms.Label
        Me.LabelNomeFile = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.SelezionaFile = New System.Windows.Forms.Button
        Me.PercorsoFile = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabelTotaleRighe = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Griglia = New System.Windows.Forms.DataGridView
        Me.SelezioneCodiceArticoloDocumentoDaImportare = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.FileXML = New System.Windows.Forms.RadioButton
        Me.FileExcel = New System.Windows.Forms.RadioButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar
        Me.GroupBoxCodiceArticolo = New System.Windows.Forms.GroupBox
        Me.GroupBoxAnteprimaExcel = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ColonnaIva = New System.Windows.Forms.ComboBox
        Me.ColonnaSconto = New System.Windows.Forms.ComboBox
        Me.ColonnaPrezzo = New System.Windows.Forms.ComboBox
        Me.ColonnaQuantita = New System.Windows.Forms.ComboBox
        Me.ColonnaUM = New System.Windows.Forms.ComboBox
        Me.ColonnaDescrizione = New System.Windows.Forms.ComboBox
        Me.GrigliaAnteprimaExcel = New System.Windows.Forms.DataGridView
        Me.ColonnaCodice = New System.Windows.Forms.ComboBox
        Me.GroupBoxNomeFoglio = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.NomeFoglio = New System.Windows.Forms.ComboBox
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportaInDocumento = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelMenuTitolo = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ImmagineImportaDaXML = New System.Windows.Forms.PictureBox
        Me.ImmagineImportaDaExcel = New System.Windows.Forms.PictureBox
        Me.GroupBoxAnteprimaXML.SuspendLayout()
        Me.GroupBoxSelezioneFileDaImportare.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCodiceArticolo.SuspendLayout()
        Me.GroupBoxAnteprimaExcel.SuspendLayout()
        CType(Me.GrigliaAnteprimaExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxNomeFoglio.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ImmagineImportaDaXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineImportaDaExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxAnteprimaXML
        '
        Me.GroupBoxAnteprimaXML.Controls.Add(Me.Label3)
        Me.GroupBoxAnteprimaXML.Controls.Add(Me.TreeView1)
        Me.GroupBoxAnteprimaXML.Location = New System.Drawing.Point(695, 157)
        Me.GroupBoxAnteprimaXML.Name = "GroupBoxAnteprimaXML"
        Me.GroupBoxAnteprimaXML.Size = New System.Drawing.Size(650, 210)
        Me.GroupBoxAnteprimaXML.TabIndex = 271
        Me.GroupBoxAnteprimaXML.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(3, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(644, 15)
        Me.Label3.TabIndex = 270
        Me.Label3.Text = "« Anteprima file XML »"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.Location = New System.Drawing.Point(3, 26)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(644, 180)
        Me.TreeView1.TabIndex = 269
        Me.TreeView1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBoxSelezioneFileDaImportare
        '
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.LabelCopriPercorsoFile)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.LabelNomeFile)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.Label4)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.SelezionaFile)
        Me.GroupBoxSelezioneFileDaImportare.Controls.Add(Me.PercorsoFile)
        Me.GroupBoxSelezioneFileDaImportare.Location = New System.Drawing.Point(4, 99)
        Me.GroupBoxSelezioneFileDaImportare.Name = "GroupBoxSelezioneFileDaImportare"
        Me.GroupBoxSelezioneFileDaImportare.Size = New System.Drawing.Size(488, 51)
        Me.GroupBoxSelezioneFileDaImportare.TabIndex = 272
        Me.GroupBoxSelezioneFileDaImportare.TabStop = False
        '
        'LabelCopriPercorsoFile
        '
        Me.LabelCopriPercorsoFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCopriPercorsoFile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelCopriPercorsoFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopriPercorsoFile.ForeColor = System.Drawing.Color.Silver
        Me.LabelCopriPercorsoFile.Location = New System.Drawing.Point(5, 29)
        Me.LabelCopriPercorsoFile.Name = "LabelCopriPercorsoFile"
        Me.LabelCopriPercorsoFile.Size = New System.Drawing.Size(449, 15)
        Me.LabelCopriPercorsoFile.TabIndex = 271
        Me.LabelCopriPercorsoFile.Text = "Seleziona file da importare ... "
        Me.LabelCopriPercorsoFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelNomeFile
        '
        Me.LabelNomeFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelNomeFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelNomeFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeFile.ForeColor = System.Drawing.Color.DimGray
        Me.LabelNomeFile.Location = New System.Drawing.Point(267, 8)
        Me.LabelNomeFile.Name = "LabelNomeFile"
        Me.LabelNomeFile.Size = New System.Drawing.Size(218, 16)
        Me.LabelNomeFile.TabIndex = 270
        Me.LabelNomeFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        'SelezionaFile
        '
        Me.SelezionaFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaFile.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SelezionaFile.Location = New System.Drawing.Point(457, 25)
        Me.SelezionaFile.Name = "SelezionaFile"
        Me.SelezionaFile.Size = New System.Drawing.Size(30, 23)
        Me.SelezionaFile.TabIndex = 147
        Me.SelezionaFile.TabStop = False
        Me.SelezionaFile.Text = "..."
        Me.SelezionaFile.UseVisualStyleBackColor = True
        '
        'PercorsoFile
        '
        Me.PercorsoFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercorsoFile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercorsoFile.Enabled = False
        Me.PercorsoFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercorsoFile.Location = New System.Drawing.Point(2, 26)
        Me.PercorsoFile.Name = "PercorsoFile"
        Me.PercorsoFile.ReadOnly = True
        Me.PercorsoFile.Size = New System.Drawing.Size(455, 21)
        Me.PercorsoFile.TabIndex = 3
        Me.PercorsoFile.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelTotaleRighe)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Griglia)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 353)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(650, 189)
        Me.GroupBox1.TabIndex = 277
        Me.GroupBox1.TabStop = False
        '
        'LabelTotaleRighe
        '
        Me.LabelTotaleRighe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTotaleRighe.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelTotaleRighe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTotaleRighe.ForeColor = System.Drawing.Color.DimGray
        Me.LabelTotaleRighe.Location = New System.Drawing.Point(443, 9)
        Me.LabelTotaleRighe.Name = "LabelTotaleRighe"
        Me.LabelTotaleRighe.Size = New System.Drawing.Size(203, 15)
        Me.LabelTotaleRighe.TabIndex = 561
        Me.LabelTotaleRighe.Text = "Totale ..."
        Me.LabelTotaleRighe.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelTotaleRighe.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(2, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(646, 16)
        Me.Label8.TabIndex = 558
        Me.Label8.Text = "Anteprima righe da importare in documento ..."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle10
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 25)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(646, 161)
        Me.Griglia.TabIndex = 275
        Me.Griglia.TabStop = False
        '
        'SelezioneCodiceArticoloDocumentoDaImportare
        '
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezioneCodiceArticoloDocumentoDaImportare.BackColor = System.Drawing.Color.White
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezioneCodiceArticoloDocumentoDaImportare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Enabled = False
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezioneCodiceArticoloDocumentoDaImportare.FormattingEnabled = True
        Me.SelezioneCodiceArticoloDocumentoDaImportare.IntegralHeight = False
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Location = New System.Drawing.Point(3, 25)
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Name = "SelezioneCodiceArticoloDocumentoDaImportare"
        Me.SelezioneCodiceArticoloDocumentoDaImportare.Size = New System.Drawing.Size(153, 23)
        Me.SelezioneCodiceArticoloDocumentoDaImportare.TabIndex = 563
        Me.SelezioneCodiceArticoloDocumentoDaImportare.TabStop = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(3, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(153, 15)
        Me.Label6.TabIndex = 562
        Me.Label6.Text = "Codice Articolo"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(354, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 568
        Me.PictureBox2.TabStop = False
        '
        'FileXML
        '
        Me.FileXML.AutoSize = True
        Me.FileXML.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FileXML.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileXML.Location = New System.Drawing.Point(393, 15)
        Me.FileXML.Name = "FileXML"
        Me.FileXML.Size = New System.Drawing.Size(199, 23)
        Me.FileXML.TabIndex = 567
        Me.FileXML.Text = "Importa da fattura XML"
        Me.FileXML.UseVisualStyleBackColor = True
        '
        'FileExcel
        '
        Me.FileExcel.AutoSize = True
        Me.FileExcel.Checked = True
        Me.FileExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FileExcel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileExcel.Location = New System.Drawing.Point(44, 15)
        Me.FileExcel.Name = "FileExcel"
        Me.FileExcel.Size = New System.Drawing.Size(180, 23)
        Me.FileExcel.TabIndex = 566
        Me.FileExcel.TabStop = True
        Me.FileExcel.Text = "Importa da file Excel"
        Me.FileExcel.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-3, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(667, 6)
        Me.ProgressBarMenu.TabIndex = 566
        '
        'GroupBoxCodiceArticolo
        '
        Me.GroupBoxCodiceArticolo.Controls.Add(Me.Label6)
        Me.GroupBoxCodiceArticolo.Controls.Add(Me.SelezioneCodiceArticoloDocumentoDaImportare)
        Me.GroupBoxCodiceArticolo.Location = New System.Drawing.Point(695, 99)
        Me.GroupBoxCodiceArticolo.Name = "GroupBoxCodiceArticolo"
        Me.GroupBoxCodiceArticolo.Size = New System.Drawing.Size(159, 52)
        Me.GroupBoxCodiceArticolo.TabIndex = 567
        Me.GroupBoxCodiceArticolo.TabStop = False
        '
        'GroupBoxAnteprimaExcel
        '
        Me.GroupBoxAnteprimaExcel.Controls.Add(Me.Label5)
        Me.GroupBoxAnteprimaExcel.Controls.Add(Me.Label2)
        Me.GroupBoxAnteprimaExcel.Controls.Add(Me.ColonnaIva)
        Me.GroupBoxAnteprimaExcel.Controls.Add(Me.ColonnaSconto)
        Me.GroupBoxAnteprimaExcel.Controls.Add(Me.ColonnaPrezzo)
        Me.GroupBoxAnteprimaExcel.Controls.Add(Me.ColonnaQuantita)
        Me.GroupBoxAnteprimaExcel.Controls.Add(Me.ColonnaUM)
        Me.GroupBoxAnteprimaExcel.Controls.Add(Me.ColonnaDescrizione)
        Me.GroupBoxAnteprimaExcel.Controls.Add(Me.GrigliaAnteprimaExcel)
        Me.GroupBoxAnteprimaExcel.Controls.Add(Me.ColonnaCodice)
        Me.GroupBoxAnteprimaExcel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAnteprimaExcel.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxAnteprimaExcel.Location = New System.Drawing.Point(4, 146)
        Me.GroupBoxAnteprimaExcel.Name = "GroupBoxAnteprimaExcel"
        Me.GroupBoxAnteprimaExcel.Size = New System.Drawing.Size(650, 210)
        Me.GroupBoxAnteprimaExcel.TabIndex = 568
        Me.GroupBoxAnteprimaExcel.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(2, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(646, 16)
        Me.Label5.TabIndex = 564
        Me.Label5.Text = "« Anteprima file XML »"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(2, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(646, 16)
        Me.Label2.TabIndex = 562
        Me.Label2.Text = "Codice                 Descrizione        UM                         Q.tà                 " & _
            "      Prezzo                 Sconto                  Cod. Iva"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ColonnaIva
        '
        Me.ColonnaIva.BackColor = System.Drawing.Color.White
        Me.ColonnaIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColonnaIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColonnaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColonnaIva.FormattingEnabled = True
        Me.ColonnaIva.IntegralHeight = False
        Me.ColonnaIva.Location = New System.Drawing.Point(556, 26)
        Me.ColonnaIva.Name = "ColonnaIva"
        Me.ColonnaIva.Size = New System.Drawing.Size(91, 23)
        Me.ColonnaIva.TabIndex = 563
        Me.ColonnaIva.TabStop = False
        '
        'ColonnaSconto
        '
        Me.ColonnaSconto.BackColor = System.Drawing.Color.White
        Me.ColonnaSconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColonnaSconto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColonnaSconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColonnaSconto.FormattingEnabled = True
        Me.ColonnaSconto.IntegralHeight = False
        Me.ColonnaSconto.Location = New System.Drawing.Point(463, 26)
        Me.ColonnaSconto.Name = "ColonnaSconto"
        Me.ColonnaSconto.Size = New System.Drawing.Size(91, 23)
        Me.ColonnaSconto.TabIndex = 563
        Me.ColonnaSconto.TabStop = False
        '
        'ColonnaPrezzo
        '
        Me.ColonnaPrezzo.BackColor = System.Drawing.Color.White
        Me.ColonnaPrezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColonnaPrezzo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColonnaPrezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColonnaPrezzo.FormattingEnabled = True
        Me.ColonnaPrezzo.IntegralHeight = False
        Me.ColonnaPrezzo.Location = New System.Drawing.Point(371, 26)
        Me.ColonnaPrezzo.Name = "ColonnaPrezzo"
        Me.ColonnaPrezzo.Size = New System.Drawing.Size(91, 23)
        Me.ColonnaPrezzo.TabIndex = 563
        Me.ColonnaPrezzo.TabStop = False
        '
        'ColonnaQuantita
        '
        Me.ColonnaQuantita.BackColor = System.Drawing.Color.White
        Me.ColonnaQuantita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColonnaQuantita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColonnaQuantita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColonnaQuantita.FormattingEnabled = True
        Me.ColonnaQuantita.IntegralHeight = False
        Me.ColonnaQuantita.Location = New System.Drawing.Point(279, 26)
        Me.ColonnaQuantita.Name = "ColonnaQuantita"
        Me.ColonnaQuantita.Size = New System.Drawing.Size(91, 23)
        Me.ColonnaQuantita.TabIndex = 563
        Me.ColonnaQuantita.TabStop = False
        '
        'ColonnaUM
        '
        Me.ColonnaUM.BackColor = System.Drawing.Color.White
        Me.ColonnaUM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColonnaUM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColonnaUM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColonnaUM.FormattingEnabled = True
        Me.ColonnaUM.IntegralHeight = False
        Me.ColonnaUM.Location = New System.Drawing.Point(187, 26)
        Me.ColonnaUM.Name = "ColonnaUM"
        Me.ColonnaUM.Size = New System.Drawing.Size(91, 23)
        Me.ColonnaUM.TabIndex = 563
        Me.ColonnaUM.TabStop = False
        '
        'ColonnaDescrizione
        '
        Me.ColonnaDescrizione.BackColor = System.Drawing.Color.White
        Me.ColonnaDescrizione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColonnaDescrizione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColonnaDescrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColonnaDescrizione.FormattingEnabled = True
        Me.ColonnaDescrizione.IntegralHeight = False
        Me.ColonnaDescrizione.Location = New System.Drawing.Point(95, 26)
        Me.ColonnaDescrizione.Name = "ColonnaDescrizione"
        Me.ColonnaDescrizione.Size = New System.Drawing.Size(91, 23)
        Me.ColonnaDescrizione.TabIndex = 563
        Me.ColonnaDescrizione.TabStop = False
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaAnteprimaExcel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.GrigliaAnteprimaExcel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaAnteprimaExcel.DefaultCellStyle = DataGridViewCellStyle9
        Me.GrigliaAnteprimaExcel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaAnteprimaExcel.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaAnteprimaExcel.Location = New System.Drawing.Point(2, 68)
        Me.GrigliaAnteprimaExcel.MultiSelect = False
        Me.GrigliaAnteprimaExcel.Name = "GrigliaAnteprimaExcel"
        Me.GrigliaAnteprimaExcel.RowHeadersVisible = False
        Me.GrigliaAnteprimaExcel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaAnteprimaExcel.Size = New System.Drawing.Size(646, 139)
        Me.GrigliaAnteprimaExcel.TabIndex = 2
        '
        'ColonnaCodice
        '
        Me.ColonnaCodice.BackColor = System.Drawing.Color.White
        Me.ColonnaCodice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColonnaCodice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ColonnaCodice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColonnaCodice.FormattingEnabled = True
        Me.ColonnaCodice.IntegralHeight = False
        Me.ColonnaCodice.Location = New System.Drawing.Point(3, 26)
        Me.ColonnaCodice.Name = "ColonnaCodice"
        Me.ColonnaCodice.Size = New System.Drawing.Size(91, 23)
        Me.ColonnaCodice.TabIndex = 563
        Me.ColonnaCodice.TabStop = False
        '
        'GroupBoxNomeFoglio
        '
        Me.GroupBoxNomeFoglio.Controls.Add(Me.Label1)
        Me.GroupBoxNomeFoglio.Controls.Add(Me.NomeFoglio)
        Me.GroupBoxNomeFoglio.Location = New System.Drawing.Point(495, 99)
        Me.GroupBoxNomeFoglio.Name = "GroupBoxNomeFoglio"
        Me.GroupBoxNomeFoglio.Size = New System.Drawing.Size(159, 51)
        Me.GroupBoxNomeFoglio.TabIndex = 569
        Me.GroupBoxNomeFoglio.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DimGray
        Me.Label1.Location = New System.Drawing.Point(2, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 16)
        Me.Label1.TabIndex = 562
        Me.Label1.Text = "Nome Foglio"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NomeFoglio
        '
        Me.NomeFoglio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NomeFoglio.BackColor = System.Drawing.Color.White
        Me.NomeFoglio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NomeFoglio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NomeFoglio.Enabled = False
        Me.NomeFoglio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeFoglio.FormattingEnabled = True
        Me.NomeFoglio.IntegralHeight = False
        Me.NomeFoglio.Location = New System.Drawing.Point(2, 25)
        Me.NomeFoglio.Name = "NomeFoglio"
        Me.NomeFoglio.Size = New System.Drawing.Size(155, 23)
        Me.NomeFoglio.TabIndex = 563
        Me.NomeFoglio.TabStop = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.ImportaInDocumento})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(656, 50)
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
        'ImportaInDocumento
        '
        Me.ImportaInDocumento.AutoSize = False
        Me.ImportaInDocumento.Enabled = False
        Me.ImportaInDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportaInDocumento.ForeColor = System.Drawing.Color.Black
        Me.ImportaInDocumento.Image = CType(resources.GetObject("ImportaInDocumento.Image"), System.Drawing.Image)
        Me.ImportaInDocumento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImportaInDocumento.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImportaInDocumento.Name = "ImportaInDocumento"
        Me.ImportaInDocumento.Size = New System.Drawing.Size(180, 50)
        Me.ImportaInDocumento.Text = "Importa righe in documento ..."
        Me.ImportaInDocumento.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ImportaInDocumento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(287, 4)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(306, 43)
        Me.LabelMenuTitolo.TabIndex = 571
        Me.LabelMenuTitolo.Text = "» importa righe ..."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Controls.Add(Me.FileExcel)
        Me.GroupBox2.Controls.Add(Me.FileXML)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(650, 48)
        Me.GroupBox2.TabIndex = 572
        Me.GroupBox2.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(281, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 19)
        Me.Label7.TabIndex = 569
        Me.Label7.Text = "/"
        '
        'ImmagineImportaDaXML
        '
        Me.ImmagineImportaDaXML.Image = CType(resources.GetObject("ImmagineImportaDaXML.Image"), System.Drawing.Image)
        Me.ImmagineImportaDaXML.Location = New System.Drawing.Point(732, 379)
        Me.ImmagineImportaDaXML.Name = "ImmagineImportaDaXML"
        Me.ImmagineImportaDaXML.Size = New System.Drawing.Size(85, 32)
        Me.ImmagineImportaDaXML.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImportaDaXML.TabIndex = 565
        Me.ImmagineImportaDaXML.TabStop = False
        '
        'ImmagineImportaDaExcel
        '
        Me.ImmagineImportaDaExcel.Image = CType(resources.GetObject("ImmagineImportaDaExcel.Image"), System.Drawing.Image)
        Me.ImmagineImportaDaExcel.Location = New System.Drawing.Point(732, 436)
        Me.ImmagineImportaDaExcel.Name = "ImmagineImportaDaExcel"
        Me.ImmagineImportaDaExcel.Size = New System.Drawing.Size(85, 32)
        Me.ImmagineImportaDaExcel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImportaDaExcel.TabIndex = 566
        Me.ImmagineImportaDaExcel.TabStop = False
        '
        'F_ImportaDaXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(656, 543)
        Me.Controls.Add(Me.ImmagineImportaDaExcel)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ImmagineImportaDaXML)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBoxSelezioneFileDaImportare)
        Me.Controls.Add(Me.GroupBoxNomeFoglio)
        Me.Controls.Add(Me.GroupBoxCodiceArticolo)
        Me.Controls.Add(Me.GroupBoxAnteprimaExcel)
        Me.Controls.Add(Me.GroupBoxAnteprimaXML)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(672, 582)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(672, 582)
        Me.Name = "F_ImportaDaXML"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Importa da XML"
        Me.GroupBoxAnteprimaXML.ResumeLayout(False)
        Me.GroupBoxSelezioneFileDaImportare.ResumeLayout(False)
        Me.GroupBoxSelezioneFileDaImportare.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCodiceArticolo.ResumeLayout(False)
        Me.GroupBoxAnteprimaExcel.ResumeLayout(False)
        CType(Me.GrigliaAnteprimaExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxNomeFoglio.ResumeLayout(False)
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ImmagineImportaDaXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineImportaDaExcel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxAnteprimaXML As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBoxSelezioneFileDaImportare As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCopriPercorsoFile As System.Windows.Forms.Label
    Friend WithEvents LabelNomeFile As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SelezionaFile As System.Windows.Forms.Button
    Friend WithEvents PercorsoFile As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelTotaleRighe As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents SelezioneCodiceArticoloDocumentoDaImportare As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents FileXML As System.Windows.Forms.RadioButton
    Friend WithEvents FileExcel As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBoxCodiceArticolo As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxAnteprimaExcel As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaAnteprimaExcel As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxNomeFoglio As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NomeFoglio As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ColonnaCodice As System.Windows.Forms.ComboBox
    Friend WithEvents ColonnaDescrizione As System.Windows.Forms.ComboBox
    Friend WithEvents ColonnaUM As System.Windows.Forms.ComboBox
    Friend WithEvents ColonnaQuantita As System.Windows.Forms.ComboBox
    Friend WithEvents ColonnaPrezzo As System.Windows.Forms.ComboBox
    Friend WithEvents ColonnaSconto As System.Windows.Forms.ComboBox
    Friend WithEvents ColonnaIva As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaInDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ImmagineImportaDaExcel As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineImportaDaXML As System.Windows.Forms.PictureBox
End Class
