Partial Class F_Analisi
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla assolutamente nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Analisi))
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title3 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TotaleGriglia = New System.Windows.Forms.TextBox()
        Me.GrigliaAnniMesi = New System.Windows.Forms.DataGridView()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Anno = New System.Windows.Forms.ComboBox()
        Me.Tipo = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox()
        Me.RagioneSociale = New System.Windows.Forms.ComboBox()
        Me.GroupBoxCampiParametriciAnagrafiche = New System.Windows.Forms.GroupBox()
        Me.LabelCampo9Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo8Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo7Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo6Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo5Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo4Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo3Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo2Anagrafiche = New System.Windows.Forms.Label()
        Me.LabelCampo1Anagrafiche = New System.Windows.Forms.Label()
        Me.Campo9Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo8Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo7Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo6Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo5Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo4Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo3Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo2Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.Campo1Anagrafiche = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboRiferimentoDocumento = New System.Windows.Forms.ComboBox()
        Me.LabelImponibileIvato = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Grafico = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaGrafico = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipoGrafico = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColonneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LineeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.VisualizzaImportiSuGrafico = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GrigliaAnniMesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxCampiParametriciAnagrafiche.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Grafico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TotaleGriglia)
        Me.GroupBox1.Controls.Add(Me.GrigliaAnniMesi)
        Me.GroupBox1.Controls.Add(Me.Griglia)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBoxCampiParametriciAnagrafiche)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(301, 626)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'TotaleGriglia
        '
        Me.TotaleGriglia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TotaleGriglia.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TotaleGriglia.Enabled = False
        Me.TotaleGriglia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleGriglia.Location = New System.Drawing.Point(3, 601)
        Me.TotaleGriglia.Name = "TotaleGriglia"
        Me.TotaleGriglia.Size = New System.Drawing.Size(295, 21)
        Me.TotaleGriglia.TabIndex = 154
        Me.TotaleGriglia.TabStop = False
        Me.TotaleGriglia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GrigliaAnniMesi
        '
        Me.GrigliaAnniMesi.AllowUserToAddRows = False
        Me.GrigliaAnniMesi.AllowUserToDeleteRows = False
        Me.GrigliaAnniMesi.AllowUserToResizeColumns = False
        Me.GrigliaAnniMesi.AllowUserToResizeRows = False
        Me.GrigliaAnniMesi.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaAnniMesi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaAnniMesi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaAnniMesi.DefaultCellStyle = DataGridViewCellStyle3
        Me.GrigliaAnniMesi.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaAnniMesi.Location = New System.Drawing.Point(9, 387)
        Me.GrigliaAnniMesi.Name = "GrigliaAnniMesi"
        Me.GrigliaAnniMesi.RowHeadersVisible = False
        Me.GrigliaAnniMesi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaAnniMesi.Size = New System.Drawing.Size(217, 190)
        Me.GrigliaAnniMesi.TabIndex = 151
        Me.GrigliaAnniMesi.TabStop = False
        Me.GrigliaAnniMesi.Visible = False
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle4
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(3, 351)
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(295, 249)
        Me.Griglia.TabIndex = 149
        Me.Griglia.TabStop = False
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
        Me.Label1.Size = New System.Drawing.Size(297, 16)
        Me.Label1.TabIndex = 148
        Me.Label1.Text = "Selezione"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Anno)
        Me.GroupBox4.Controls.Add(Me.Tipo)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 20)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(295, 34)
        Me.GroupBox4.TabIndex = 150
        Me.GroupBox4.TabStop = False
        '
        'Anno
        '
        Me.Anno.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Anno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Anno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anno.FormattingEnabled = True
        Me.Anno.Location = New System.Drawing.Point(217, 8)
        Me.Anno.Name = "Anno"
        Me.Anno.Size = New System.Drawing.Size(76, 23)
        Me.Anno.TabIndex = 1
        Me.Anno.TabStop = False
        '
        'Tipo
        '
        Me.Tipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tipo.BackColor = System.Drawing.Color.White
        Me.Tipo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tipo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tipo.FormattingEnabled = True
        Me.Tipo.Items.AddRange(New Object() {"Vendite", "Acquisti", "Flussi", "Vendite e Acquisti", "Confronto anni", "Confronto anni/mesi (Vendite)", "Confronto anni/mesi (Acquisti)"})
        Me.Tipo.Location = New System.Drawing.Point(2, 8)
        Me.Tipo.Name = "Tipo"
        Me.Tipo.Size = New System.Drawing.Size(214, 23)
        Me.Tipo.TabIndex = 0
        Me.Tipo.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox3.Controls.Add(Me.RagioneSociale)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 49)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(295, 34)
        Me.GroupBox3.TabIndex = 152
        Me.GroupBox3.TabStop = False
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IndiceAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IndiceAnagrafica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IndiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(201, 10)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(40, 23)
        Me.IndiceAnagrafica.TabIndex = 2
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'RagioneSociale
        '
        Me.RagioneSociale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RagioneSociale.BackColor = System.Drawing.Color.White
        Me.RagioneSociale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RagioneSociale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.Location = New System.Drawing.Point(2, 8)
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(291, 23)
        Me.RagioneSociale.TabIndex = 0
        Me.RagioneSociale.TabStop = False
        '
        'GroupBoxCampiParametriciAnagrafiche
        '
        Me.GroupBoxCampiParametriciAnagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo9Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo8Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo7Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo6Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo5Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo4Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo3Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo2Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.LabelCampo1Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo9Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo8Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo7Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo6Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo5Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo4Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo3Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo2Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Controls.Add(Me.Campo1Anagrafiche)
        Me.GroupBoxCampiParametriciAnagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCampiParametriciAnagrafiche.Location = New System.Drawing.Point(3, 77)
        Me.GroupBoxCampiParametriciAnagrafiche.Name = "GroupBoxCampiParametriciAnagrafiche"
        Me.GroupBoxCampiParametriciAnagrafiche.Size = New System.Drawing.Size(295, 227)
        Me.GroupBoxCampiParametriciAnagrafiche.TabIndex = 301
        Me.GroupBoxCampiParametriciAnagrafiche.TabStop = False
        '
        'LabelCampo9Anagrafiche
        '
        Me.LabelCampo9Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo9Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo9Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo9Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo9Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo9Anagrafiche.Location = New System.Drawing.Point(5, 203)
        Me.LabelCampo9Anagrafiche.Name = "LabelCampo9Anagrafiche"
        Me.LabelCampo9Anagrafiche.Size = New System.Drawing.Size(270, 18)
        Me.LabelCampo9Anagrafiche.TabIndex = 241
        Me.LabelCampo9Anagrafiche.Text = "Campo 9 ..."
        Me.LabelCampo9Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo8Anagrafiche
        '
        Me.LabelCampo8Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo8Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo8Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo8Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo8Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo8Anagrafiche.Location = New System.Drawing.Point(5, 179)
        Me.LabelCampo8Anagrafiche.Name = "LabelCampo8Anagrafiche"
        Me.LabelCampo8Anagrafiche.Size = New System.Drawing.Size(270, 18)
        Me.LabelCampo8Anagrafiche.TabIndex = 240
        Me.LabelCampo8Anagrafiche.Text = "Campo 8 ..."
        Me.LabelCampo8Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo7Anagrafiche
        '
        Me.LabelCampo7Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo7Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo7Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo7Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo7Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo7Anagrafiche.Location = New System.Drawing.Point(5, 155)
        Me.LabelCampo7Anagrafiche.Name = "LabelCampo7Anagrafiche"
        Me.LabelCampo7Anagrafiche.Size = New System.Drawing.Size(270, 18)
        Me.LabelCampo7Anagrafiche.TabIndex = 239
        Me.LabelCampo7Anagrafiche.Text = "Campo 7 ..."
        Me.LabelCampo7Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo6Anagrafiche
        '
        Me.LabelCampo6Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo6Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo6Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo6Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo6Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo6Anagrafiche.Location = New System.Drawing.Point(5, 131)
        Me.LabelCampo6Anagrafiche.Name = "LabelCampo6Anagrafiche"
        Me.LabelCampo6Anagrafiche.Size = New System.Drawing.Size(270, 18)
        Me.LabelCampo6Anagrafiche.TabIndex = 238
        Me.LabelCampo6Anagrafiche.Text = "Campo 6 ..."
        Me.LabelCampo6Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo5Anagrafiche
        '
        Me.LabelCampo5Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo5Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo5Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo5Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo5Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo5Anagrafiche.Location = New System.Drawing.Point(5, 107)
        Me.LabelCampo5Anagrafiche.Name = "LabelCampo5Anagrafiche"
        Me.LabelCampo5Anagrafiche.Size = New System.Drawing.Size(270, 18)
        Me.LabelCampo5Anagrafiche.TabIndex = 237
        Me.LabelCampo5Anagrafiche.Text = "Campo 5 ..."
        Me.LabelCampo5Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo4Anagrafiche
        '
        Me.LabelCampo4Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo4Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo4Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo4Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo4Anagrafiche.Location = New System.Drawing.Point(5, 83)
        Me.LabelCampo4Anagrafiche.Name = "LabelCampo4Anagrafiche"
        Me.LabelCampo4Anagrafiche.Size = New System.Drawing.Size(270, 18)
        Me.LabelCampo4Anagrafiche.TabIndex = 236
        Me.LabelCampo4Anagrafiche.Text = "Campo 4 ..."
        Me.LabelCampo4Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo3Anagrafiche
        '
        Me.LabelCampo3Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo3Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo3Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo3Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo3Anagrafiche.Location = New System.Drawing.Point(5, 60)
        Me.LabelCampo3Anagrafiche.Name = "LabelCampo3Anagrafiche"
        Me.LabelCampo3Anagrafiche.Size = New System.Drawing.Size(270, 18)
        Me.LabelCampo3Anagrafiche.TabIndex = 235
        Me.LabelCampo3Anagrafiche.Text = "Campo 3 ..."
        Me.LabelCampo3Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo2Anagrafiche
        '
        Me.LabelCampo2Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo2Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo2Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo2Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo2Anagrafiche.Location = New System.Drawing.Point(5, 36)
        Me.LabelCampo2Anagrafiche.Name = "LabelCampo2Anagrafiche"
        Me.LabelCampo2Anagrafiche.Size = New System.Drawing.Size(270, 18)
        Me.LabelCampo2Anagrafiche.TabIndex = 234
        Me.LabelCampo2Anagrafiche.Text = "Campo 2 ..."
        Me.LabelCampo2Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo1Anagrafiche
        '
        Me.LabelCampo1Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo1Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo1Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo1Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo1Anagrafiche.Location = New System.Drawing.Point(5, 12)
        Me.LabelCampo1Anagrafiche.Name = "LabelCampo1Anagrafiche"
        Me.LabelCampo1Anagrafiche.Size = New System.Drawing.Size(270, 18)
        Me.LabelCampo1Anagrafiche.TabIndex = 233
        Me.LabelCampo1Anagrafiche.Text = "Campo 1 ..."
        Me.LabelCampo1Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo9Anagrafiche
        '
        Me.Campo9Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo9Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo9Anagrafiche.FormattingEnabled = True
        Me.Campo9Anagrafiche.Location = New System.Drawing.Point(2, 201)
        Me.Campo9Anagrafiche.Name = "Campo9Anagrafiche"
        Me.Campo9Anagrafiche.Size = New System.Drawing.Size(291, 23)
        Me.Campo9Anagrafiche.TabIndex = 232
        '
        'Campo8Anagrafiche
        '
        Me.Campo8Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo8Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo8Anagrafiche.FormattingEnabled = True
        Me.Campo8Anagrafiche.Location = New System.Drawing.Point(2, 177)
        Me.Campo8Anagrafiche.Name = "Campo8Anagrafiche"
        Me.Campo8Anagrafiche.Size = New System.Drawing.Size(291, 23)
        Me.Campo8Anagrafiche.TabIndex = 231
        '
        'Campo7Anagrafiche
        '
        Me.Campo7Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo7Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo7Anagrafiche.FormattingEnabled = True
        Me.Campo7Anagrafiche.Location = New System.Drawing.Point(2, 153)
        Me.Campo7Anagrafiche.Name = "Campo7Anagrafiche"
        Me.Campo7Anagrafiche.Size = New System.Drawing.Size(291, 23)
        Me.Campo7Anagrafiche.TabIndex = 230
        '
        'Campo6Anagrafiche
        '
        Me.Campo6Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo6Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo6Anagrafiche.FormattingEnabled = True
        Me.Campo6Anagrafiche.Location = New System.Drawing.Point(2, 129)
        Me.Campo6Anagrafiche.Name = "Campo6Anagrafiche"
        Me.Campo6Anagrafiche.Size = New System.Drawing.Size(291, 23)
        Me.Campo6Anagrafiche.TabIndex = 229
        '
        'Campo5Anagrafiche
        '
        Me.Campo5Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo5Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo5Anagrafiche.FormattingEnabled = True
        Me.Campo5Anagrafiche.Location = New System.Drawing.Point(2, 105)
        Me.Campo5Anagrafiche.Name = "Campo5Anagrafiche"
        Me.Campo5Anagrafiche.Size = New System.Drawing.Size(291, 23)
        Me.Campo5Anagrafiche.TabIndex = 228
        '
        'Campo4Anagrafiche
        '
        Me.Campo4Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo4Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo4Anagrafiche.FormattingEnabled = True
        Me.Campo4Anagrafiche.Location = New System.Drawing.Point(2, 81)
        Me.Campo4Anagrafiche.Name = "Campo4Anagrafiche"
        Me.Campo4Anagrafiche.Size = New System.Drawing.Size(291, 23)
        Me.Campo4Anagrafiche.TabIndex = 227
        '
        'Campo3Anagrafiche
        '
        Me.Campo3Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo3Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo3Anagrafiche.FormattingEnabled = True
        Me.Campo3Anagrafiche.Location = New System.Drawing.Point(2, 57)
        Me.Campo3Anagrafiche.Name = "Campo3Anagrafiche"
        Me.Campo3Anagrafiche.Size = New System.Drawing.Size(291, 23)
        Me.Campo3Anagrafiche.TabIndex = 226
        '
        'Campo2Anagrafiche
        '
        Me.Campo2Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo2Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo2Anagrafiche.FormattingEnabled = True
        Me.Campo2Anagrafiche.Location = New System.Drawing.Point(2, 33)
        Me.Campo2Anagrafiche.Name = "Campo2Anagrafiche"
        Me.Campo2Anagrafiche.Size = New System.Drawing.Size(291, 23)
        Me.Campo2Anagrafiche.TabIndex = 225
        '
        'Campo1Anagrafiche
        '
        Me.Campo1Anagrafiche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo1Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo1Anagrafiche.FormattingEnabled = True
        Me.Campo1Anagrafiche.Location = New System.Drawing.Point(2, 9)
        Me.Campo1Anagrafiche.Name = "Campo1Anagrafiche"
        Me.Campo1Anagrafiche.Size = New System.Drawing.Size(291, 23)
        Me.Campo1Anagrafiche.TabIndex = 224
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.ComboRiferimentoDocumento)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 299)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(295, 51)
        Me.GroupBox7.TabIndex = 153
        Me.GroupBox7.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(2, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(291, 16)
        Me.Label4.TabIndex = 149
        Me.Label4.Text = "Riferimento"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboRiferimentoDocumento
        '
        Me.ComboRiferimentoDocumento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboRiferimentoDocumento.BackColor = System.Drawing.Color.White
        Me.ComboRiferimentoDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboRiferimentoDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboRiferimentoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboRiferimentoDocumento.FormattingEnabled = True
        Me.ComboRiferimentoDocumento.IntegralHeight = False
        Me.ComboRiferimentoDocumento.Location = New System.Drawing.Point(2, 25)
        Me.ComboRiferimentoDocumento.Name = "ComboRiferimentoDocumento"
        Me.ComboRiferimentoDocumento.Size = New System.Drawing.Size(291, 23)
        Me.ComboRiferimentoDocumento.TabIndex = 0
        Me.ComboRiferimentoDocumento.TabStop = False
        '
        'LabelImponibileIvato
        '
        Me.LabelImponibileIvato.AutoSize = True
        Me.LabelImponibileIvato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelImponibileIvato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImponibileIvato.LinkColor = System.Drawing.Color.MediumBlue
        Me.LabelImponibileIvato.Location = New System.Drawing.Point(81, 12)
        Me.LabelImponibileIvato.Name = "LabelImponibileIvato"
        Me.LabelImponibileIvato.Size = New System.Drawing.Size(65, 15)
        Me.LabelImponibileIvato.TabIndex = 153
        Me.LabelImponibileIvato.TabStop = True
        Me.LabelImponibileIvato.Text = "Tot. dovuto"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Grafico)
        Me.GroupBox2.Location = New System.Drawing.Point(313, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1026, 595)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Grafico
        '
        Me.Grafico.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.LabelStyle.Format = "###,###,##0 €"
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.BorderColor = System.Drawing.Color.Maroon
        ChartArea1.Name = "ChartArea1"
        Me.Grafico.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Grafico.Legends.Add(Legend1)
        Me.Grafico.Location = New System.Drawing.Point(3, 9)
        Me.Grafico.Name = "Grafico"
        Series1.ChartArea = "ChartArea1"
        Series1.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Series1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series1.Label = "#VALX{N2}"
        Series1.Legend = "Legend1"
        Series1.Name = "Vendite"
        Series1.YValuesPerPoint = 6
        Me.Grafico.Series.Add(Series1)
        Me.Grafico.Size = New System.Drawing.Size(1020, 582)
        Me.Grafico.TabIndex = 150
        Me.Grafico.Text = "Chart1"
        Title1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Left
        Title1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title1.ForeColor = System.Drawing.Color.DimGray
        Title1.Name = "TitoloAsseY"
        Title1.Position.Auto = False
        Title1.Position.Height = 94.0!
        Title1.Position.Width = 1.348871!
        Title1.Position.X = 2.0!
        Title1.Position.Y = 3.0!
        Title1.Text = "Importo"
        Title1.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Rotated270
        Title2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title2.Name = "Titolo"
        Title2.Text = "Vendite"
        Title3.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Bottom
        Title3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Title3.ForeColor = System.Drawing.Color.DimGray
        Title3.Name = "TitoloAsseX"
        Title3.Position.Auto = False
        Title3.Position.Height = 2.039412!
        Title3.Position.Width = 94.0!
        Title3.Position.X = 3.0!
        Title3.Position.Y = 97.0!
        Title3.Text = "Mese"
        Me.Grafico.Titles.Add(Title1)
        Me.Grafico.Titles.Add(Title2)
        Me.Grafico.Titles.Add(Title3)
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.LabelImponibileIvato)
        Me.GroupBox5.Location = New System.Drawing.Point(1163, 646)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(176, 34)
        Me.GroupBox5.TabIndex = 265
        Me.GroupBox5.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 15)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "Tipo Importi:"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.StampaGrafico, Me.TipoGrafico})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1346, 50)
        Me.MenuStrip2.TabIndex = 279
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
        'StampaGrafico
        '
        Me.StampaGrafico.AutoSize = False
        Me.StampaGrafico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaGrafico.ForeColor = System.Drawing.Color.Black
        Me.StampaGrafico.Image = CType(resources.GetObject("StampaGrafico.Image"), System.Drawing.Image)
        Me.StampaGrafico.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.StampaGrafico.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.StampaGrafico.Name = "StampaGrafico"
        Me.StampaGrafico.Size = New System.Drawing.Size(80, 50)
        Me.StampaGrafico.Text = "Stampa"
        Me.StampaGrafico.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.StampaGrafico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TipoGrafico
        '
        Me.TipoGrafico.AutoSize = False
        Me.TipoGrafico.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColonneToolStripMenuItem, Me.LineeToolStripMenuItem, Me.AreaToolStripMenuItem})
        Me.TipoGrafico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoGrafico.ForeColor = System.Drawing.Color.Black
        Me.TipoGrafico.Image = CType(resources.GetObject("TipoGrafico.Image"), System.Drawing.Image)
        Me.TipoGrafico.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TipoGrafico.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TipoGrafico.Name = "TipoGrafico"
        Me.TipoGrafico.Size = New System.Drawing.Size(80, 50)
        Me.TipoGrafico.Text = "Tipo"
        Me.TipoGrafico.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TipoGrafico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ColonneToolStripMenuItem
        '
        Me.ColonneToolStripMenuItem.Name = "ColonneToolStripMenuItem"
        Me.ColonneToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ColonneToolStripMenuItem.Text = "Colonne"
        '
        'LineeToolStripMenuItem
        '
        Me.LineeToolStripMenuItem.Name = "LineeToolStripMenuItem"
        Me.LineeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LineeToolStripMenuItem.Text = "Linee"
        '
        'AreaToolStripMenuItem
        '
        Me.AreaToolStripMenuItem.Name = "AreaToolStripMenuItem"
        Me.AreaToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AreaToolStripMenuItem.Text = "Area"
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(1089, 4)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(196, 43)
        Me.LabelMenuTitolo.TabIndex = 292
        Me.LabelMenuTitolo.Text = "» analisi ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1348, 6)
        Me.ProgressBarMenu.TabIndex = 293
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.VisualizzaImportiSuGrafico)
        Me.GroupBox6.Location = New System.Drawing.Point(912, 646)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(245, 34)
        Me.GroupBox6.TabIndex = 294
        Me.GroupBox6.TabStop = False
        '
        'VisualizzaImportiSuGrafico
        '
        Me.VisualizzaImportiSuGrafico.AutoSize = True
        Me.VisualizzaImportiSuGrafico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaImportiSuGrafico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaImportiSuGrafico.Location = New System.Drawing.Point(7, 11)
        Me.VisualizzaImportiSuGrafico.Name = "VisualizzaImportiSuGrafico"
        Me.VisualizzaImportiSuGrafico.Size = New System.Drawing.Size(187, 19)
        Me.VisualizzaImportiSuGrafico.TabIndex = 155
        Me.VisualizzaImportiSuGrafico.TabStop = False
        Me.VisualizzaImportiSuGrafico.Text = "Visualizza importi su Grafico"
        Me.VisualizzaImportiSuGrafico.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Location = New System.Drawing.Point(313, 646)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(593, 34)
        Me.GroupBox8.TabIndex = 295
        Me.GroupBox8.TabStop = False
        '
        'F_Analisi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1346, 686)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_Analisi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analisi"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GrigliaAnniMesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBoxCampiParametriciAnagrafiche.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.Grafico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
