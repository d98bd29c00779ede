Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_StatisticheNEW))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPageInUscita = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.CodiceDocumentoUscita = New System.Windows.Forms.ComboBox
        Me.TipoDocumentoUscita = New System.Windows.Forms.TextBox
        Me.GrigliaUscita = New System.Windows.Forms.DataGridView
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TotaleQuantitaArticoliUscita = New System.Windows.Forms.TextBox
        Me.TotaleRecordUscita = New System.Windows.Forms.Label
        Me.TotaleRitenutaUscita = New System.Windows.Forms.TextBox
        Me.TotaleIvaUscita = New System.Windows.Forms.TextBox
        Me.TotaleUscita = New System.Windows.Forms.TextBox
        Me.TotaleImponibileUscita = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.DocUscita = New System.Windows.Forms.ComboBox
        Me.TabPageInIngresso = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.CodiceDocumentoIngresso = New System.Windows.Forms.ComboBox
        Me.TipoDocumentoIngresso = New System.Windows.Forms.TextBox
        Me.GrigliaIngresso = New System.Windows.Forms.DataGridView
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.DocIngresso = New System.Windows.Forms.ComboBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TotaleQuantitaArticoliIngresso = New System.Windows.Forms.TextBox
        Me.TotaleRecordIngresso = New System.Windows.Forms.Label
        Me.TotaleRitenutaIngresso = New System.Windows.Forms.TextBox
        Me.TotaleIvaIngresso = New System.Windows.Forms.TextBox
        Me.TotaleIngresso = New System.Windows.Forms.TextBox
        Me.TotaleImponibileIngresso = New System.Windows.Forms.TextBox
        Me.VistaTabellare = New System.Windows.Forms.RadioButton
        Me.VistaGrafica = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ResetRagioneSociale = New System.Windows.Forms.Button
        Me.GroupBoxMagazzino = New System.Windows.Forms.GroupBox
        Me.CodiceMagazzino = New System.Windows.Forms.ComboBox
        Me.Magazzino = New System.Windows.Forms.ComboBox
        Me.LabelMagazzino = New System.Windows.Forms.Label
        Me.GroupBoxCampiRinominabili = New System.Windows.Forms.GroupBox
        Me.LabelCampo5 = New System.Windows.Forms.Label
        Me.Campo5 = New System.Windows.Forms.ComboBox
        Me.LabelCampo4 = New System.Windows.Forms.Label
        Me.Campo4 = New System.Windows.Forms.ComboBox
        Me.LabelCampo3 = New System.Windows.Forms.Label
        Me.LabelCampo2 = New System.Windows.Forms.Label
        Me.LabelCampo1 = New System.Windows.Forms.Label
        Me.Campo3 = New System.Windows.Forms.ComboBox
        Me.Campo2 = New System.Windows.Forms.ComboBox
        Me.Campo1 = New System.Windows.Forms.ComboBox
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.GroupBoxAgente = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CodiceAgente = New System.Windows.Forms.ComboBox
        Me.Agente = New System.Windows.Forms.ComboBox
        Me.GroupBoxTipoTotali = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.VisualizzaTotaleDocumento = New System.Windows.Forms.RadioButton
        Me.VisualizzaTotaleDovuto = New System.Windows.Forms.RadioButton
        Me.GroupBoxOrdinamentoArticoli = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.OrdinamentoArticoli = New System.Windows.Forms.ComboBox
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Oggi = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabelAl = New System.Windows.Forms.Label
        Me.LabelDal = New System.Windows.Forms.Label
        Me.ResetDate = New System.Windows.Forms.Button
        Me.Mese = New System.Windows.Forms.ComboBox
        Me.Dal = New System.Windows.Forms.TextBox
        Me.Anno = New System.Windows.Forms.ComboBox
        Me.MeseCorrente = New System.Windows.Forms.Button
        Me.Al = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.CercaAnagrafica = New System.Windows.Forms.Button
        Me.LabelCodiceFiscale = New System.Windows.Forms.Label
        Me.LabelPartitaIva = New System.Windows.Forms.Label
        Me.LabelRagioneSociale = New System.Windows.Forms.Label
        Me.LabelCodice = New System.Windows.Forms.Label
        Me.CodiceFiscale = New System.Windows.Forms.TextBox
        Me.RagioneSociale = New System.Windows.Forms.ComboBox
        Me.PartitaIva = New System.Windows.Forms.TextBox
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox
        Me.TimerTotali = New System.Windows.Forms.Timer(Me.components)
        Me.TimerStampa = New System.Windows.Forms.Timer(Me.components)
        Me.LabelMenuTitolo = New System.Windows.Forms.Label
        Me.GroupBoxComboRiferimentoDocumento = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboRiferimentoDocumento = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TipoVisualizzazione = New System.Windows.Forms.ComboBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBoxCampiParametriciAnagrafiche = New System.Windows.Forms.GroupBox
        Me.LabelCampo9Anagrafiche = New System.Windows.Forms.Label
        Me.LabelCampo8Anagrafiche = New System.Windows.Forms.Label
        Me.LabelCampo7Anagrafiche = New System.Windows.Forms.Label
        Me.LabelCampo6Anagrafiche = New System.Windows.Forms.Label
        Me.LabelCampo5Anagrafiche = New System.Windows.Forms.Label
        Me.LabelCampo4Anagrafiche = New System.Windows.Forms.Label
        Me.LabelCampo3Anagrafiche = New System.Windows.Forms.Label
        Me.LabelCampo2Anagrafiche = New System.Windows.Forms.Label
        Me.LabelCampo1Anagrafiche = New System.Windows.Forms.Label
        Me.Campo9Anagrafiche = New System.Windows.Forms.ComboBox
        Me.Campo8Anagrafiche = New System.Windows.Forms.ComboBox
        Me.Campo7Anagrafiche = New System.Windows.Forms.ComboBox
        Me.Campo6Anagrafiche = New System.Windows.Forms.ComboBox
        Me.Campo5Anagrafiche = New System.Windows.Forms.ComboBox
        Me.Campo4Anagrafiche = New System.Windows.Forms.ComboBox
        Me.Campo3Anagrafiche = New System.Windows.Forms.ComboBox
        Me.Campo2Anagrafiche = New System.Windows.Forms.ComboBox
        Me.Campo1Anagrafiche = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabControl1.SuspendLayout()
        Me.TabPageInUscita.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.GrigliaUscita, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.TabPageInIngresso.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.GrigliaIngresso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxMagazzino.SuspendLayout()
        Me.GroupBoxCampiRinominabili.SuspendLayout()
        Me.GroupBoxAgente.SuspendLayout()
        Me.GroupBoxTipoTotali.SuspendLayout()
        Me.GroupBoxOrdinamentoArticoli.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBoxComboRiferimentoDocumento.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBoxCampiParametriciAnagrafiche.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPageInUscita)
        Me.TabControl1.Controls.Add(Me.TabPageInIngresso)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(284, 61)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(978, 622)
        Me.TabControl1.TabIndex = 219
        '
        'TabPageInUscita
        '
        Me.TabPageInUscita.Controls.Add(Me.GroupBox10)
        Me.TabPageInUscita.Controls.Add(Me.GrigliaUscita)
        Me.TabPageInUscita.Controls.Add(Me.GroupBox3)
        Me.TabPageInUscita.Controls.Add(Me.GroupBox8)
        Me.TabPageInUscita.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPageInUscita.Location = New System.Drawing.Point(4, 24)
        Me.TabPageInUscita.Name = "TabPageInUscita"
        Me.TabPageInUscita.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInUscita.Size = New System.Drawing.Size(970, 594)
        Me.TabPageInUscita.TabIndex = 0
        Me.TabPageInUscita.Text = "... in uscita"
        Me.TabPageInUscita.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.CodiceDocumentoUscita)
        Me.GroupBox10.Controls.Add(Me.TipoDocumentoUscita)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox10.Location = New System.Drawing.Point(342, 212)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(303, 60)
        Me.GroupBox10.TabIndex = 212
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Visible = False
        '
        'CodiceDocumentoUscita
        '
        Me.CodiceDocumentoUscita.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodiceDocumentoUscita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceDocumentoUscita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumentoUscita.FormattingEnabled = True
        Me.CodiceDocumentoUscita.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceDocumentoUscita.ItemHeight = 15
        Me.CodiceDocumentoUscita.Location = New System.Drawing.Point(14, 37)
        Me.CodiceDocumentoUscita.MaxDropDownItems = 30
        Me.CodiceDocumentoUscita.Name = "CodiceDocumentoUscita"
        Me.CodiceDocumentoUscita.Size = New System.Drawing.Size(78, 23)
        Me.CodiceDocumentoUscita.TabIndex = 0
        Me.CodiceDocumentoUscita.TabStop = False
        Me.CodiceDocumentoUscita.Visible = False
        '
        'TipoDocumentoUscita
        '
        Me.TipoDocumentoUscita.BackColor = System.Drawing.SystemColors.Info
        Me.TipoDocumentoUscita.Enabled = False
        Me.TipoDocumentoUscita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoUscita.Location = New System.Drawing.Point(95, 37)
        Me.TipoDocumentoUscita.Name = "TipoDocumentoUscita"
        Me.TipoDocumentoUscita.ReadOnly = True
        Me.TipoDocumentoUscita.Size = New System.Drawing.Size(163, 21)
        Me.TipoDocumentoUscita.TabIndex = 1
        Me.TipoDocumentoUscita.TabStop = False
        Me.TipoDocumentoUscita.Visible = False
        '
        'GrigliaUscita
        '
        Me.GrigliaUscita.AllowUserToAddRows = False
        Me.GrigliaUscita.AllowUserToDeleteRows = False
        Me.GrigliaUscita.AllowUserToResizeColumns = False
        Me.GrigliaUscita.AllowUserToResizeRows = False
        Me.GrigliaUscita.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaUscita.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaUscita.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaUscita.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaUscita.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaUscita.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaUscita.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaUscita.Location = New System.Drawing.Point(1, 3)
        Me.GrigliaUscita.MultiSelect = False
        Me.GrigliaUscita.Name = "GrigliaUscita"
        Me.GrigliaUscita.RowHeadersVisible = False
        Me.GrigliaUscita.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaUscita.Size = New System.Drawing.Size(966, 556)
        Me.GrigliaUscita.TabIndex = 4
        Me.GrigliaUscita.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TotaleQuantitaArticoliUscita)
        Me.GroupBox3.Controls.Add(Me.TotaleRecordUscita)
        Me.GroupBox3.Controls.Add(Me.TotaleRitenutaUscita)
        Me.GroupBox3.Controls.Add(Me.TotaleIvaUscita)
        Me.GroupBox3.Controls.Add(Me.TotaleUscita)
        Me.GroupBox3.Controls.Add(Me.TotaleImponibileUscita)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox3.Location = New System.Drawing.Point(388, 556)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(579, 35)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        '
        'TotaleQuantitaArticoliUscita
        '
        Me.TotaleQuantitaArticoliUscita.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TotaleQuantitaArticoliUscita.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleQuantitaArticoliUscita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleQuantitaArticoliUscita.Location = New System.Drawing.Point(147, 10)
        Me.TotaleQuantitaArticoliUscita.Name = "TotaleQuantitaArticoliUscita"
        Me.TotaleQuantitaArticoliUscita.ReadOnly = True
        Me.TotaleQuantitaArticoliUscita.Size = New System.Drawing.Size(81, 21)
        Me.TotaleQuantitaArticoliUscita.TabIndex = 191
        Me.TotaleQuantitaArticoliUscita.TabStop = False
        Me.TotaleQuantitaArticoliUscita.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleRecordUscita
        '
        Me.TotaleRecordUscita.AutoSize = True
        Me.TotaleRecordUscita.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleRecordUscita.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TotaleRecordUscita.Location = New System.Drawing.Point(4, 16)
        Me.TotaleRecordUscita.Name = "TotaleRecordUscita"
        Me.TotaleRecordUscita.Size = New System.Drawing.Size(92, 14)
        Me.TotaleRecordUscita.TabIndex = 190
        Me.TotaleRecordUscita.Text = "Totali documenti..."
        Me.TotaleRecordUscita.Visible = False
        '
        'TotaleRitenutaUscita
        '
        Me.TotaleRitenutaUscita.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TotaleRitenutaUscita.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleRitenutaUscita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleRitenutaUscita.Location = New System.Drawing.Point(501, 10)
        Me.TotaleRitenutaUscita.Name = "TotaleRitenutaUscita"
        Me.TotaleRitenutaUscita.ReadOnly = True
        Me.TotaleRitenutaUscita.Size = New System.Drawing.Size(60, 21)
        Me.TotaleRitenutaUscita.TabIndex = 142
        Me.TotaleRitenutaUscita.TabStop = False
        Me.TotaleRitenutaUscita.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleIvaUscita
        '
        Me.TotaleIvaUscita.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TotaleIvaUscita.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleIvaUscita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleIvaUscita.Location = New System.Drawing.Point(329, 10)
        Me.TotaleIvaUscita.Name = "TotaleIvaUscita"
        Me.TotaleIvaUscita.ReadOnly = True
        Me.TotaleIvaUscita.Size = New System.Drawing.Size(70, 21)
        Me.TotaleIvaUscita.TabIndex = 140
        Me.TotaleIvaUscita.TabStop = False
        Me.TotaleIvaUscita.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleUscita
        '
        Me.TotaleUscita.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TotaleUscita.BackColor = System.Drawing.SystemColors.Info
        Me.TotaleUscita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleUscita.Location = New System.Drawing.Point(400, 10)
        Me.TotaleUscita.Name = "TotaleUscita"
        Me.TotaleUscita.ReadOnly = True
        Me.TotaleUscita.Size = New System.Drawing.Size(100, 21)
        Me.TotaleUscita.TabIndex = 139
        Me.TotaleUscita.TabStop = False
        Me.TotaleUscita.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleImponibileUscita
        '
        Me.TotaleImponibileUscita.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.TotaleImponibileUscita.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleImponibileUscita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleImponibileUscita.Location = New System.Drawing.Point(229, 10)
        Me.TotaleImponibileUscita.Name = "TotaleImponibileUscita"
        Me.TotaleImponibileUscita.ReadOnly = True
        Me.TotaleImponibileUscita.Size = New System.Drawing.Size(99, 21)
        Me.TotaleImponibileUscita.TabIndex = 141
        Me.TotaleImponibileUscita.TabStop = False
        Me.TotaleImponibileUscita.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.DocUscita)
        Me.GroupBox8.Location = New System.Drawing.Point(1, 556)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(385, 35)
        Me.GroupBox8.TabIndex = 211
        Me.GroupBox8.TabStop = False
        '
        'DocUscita
        '
        Me.DocUscita.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DocUscita.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DocUscita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocUscita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DocUscita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocUscita.FormattingEnabled = True
        Me.DocUscita.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DocUscita.ItemHeight = 15
        Me.DocUscita.Location = New System.Drawing.Point(1, 9)
        Me.DocUscita.MaxDropDownItems = 30
        Me.DocUscita.Name = "DocUscita"
        Me.DocUscita.Size = New System.Drawing.Size(382, 23)
        Me.DocUscita.TabIndex = 183
        Me.DocUscita.TabStop = False
        '
        'TabPageInIngresso
        '
        Me.TabPageInIngresso.Controls.Add(Me.GroupBox11)
        Me.TabPageInIngresso.Controls.Add(Me.GrigliaIngresso)
        Me.TabPageInIngresso.Controls.Add(Me.GroupBox9)
        Me.TabPageInIngresso.Controls.Add(Me.GroupBox4)
        Me.TabPageInIngresso.Location = New System.Drawing.Point(4, 24)
        Me.TabPageInIngresso.Name = "TabPageInIngresso"
        Me.TabPageInIngresso.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageInIngresso.Size = New System.Drawing.Size(970, 594)
        Me.TabPageInIngresso.TabIndex = 1
        Me.TabPageInIngresso.Text = "... in ingresso"
        Me.TabPageInIngresso.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.CodiceDocumentoIngresso)
        Me.GroupBox11.Controls.Add(Me.TipoDocumentoIngresso)
        Me.GroupBox11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox11.Location = New System.Drawing.Point(350, 166)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(303, 60)
        Me.GroupBox11.TabIndex = 213
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Visible = False
        '
        'CodiceDocumentoIngresso
        '
        Me.CodiceDocumentoIngresso.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodiceDocumentoIngresso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceDocumentoIngresso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumentoIngresso.FormattingEnabled = True
        Me.CodiceDocumentoIngresso.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceDocumentoIngresso.ItemHeight = 15
        Me.CodiceDocumentoIngresso.Location = New System.Drawing.Point(14, 37)
        Me.CodiceDocumentoIngresso.MaxDropDownItems = 30
        Me.CodiceDocumentoIngresso.Name = "CodiceDocumentoIngresso"
        Me.CodiceDocumentoIngresso.Size = New System.Drawing.Size(78, 23)
        Me.CodiceDocumentoIngresso.TabIndex = 0
        Me.CodiceDocumentoIngresso.TabStop = False
        Me.CodiceDocumentoIngresso.Visible = False
        '
        'TipoDocumentoIngresso
        '
        Me.TipoDocumentoIngresso.BackColor = System.Drawing.SystemColors.Info
        Me.TipoDocumentoIngresso.Enabled = False
        Me.TipoDocumentoIngresso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoIngresso.Location = New System.Drawing.Point(95, 37)
        Me.TipoDocumentoIngresso.Name = "TipoDocumentoIngresso"
        Me.TipoDocumentoIngresso.ReadOnly = True
        Me.TipoDocumentoIngresso.Size = New System.Drawing.Size(163, 21)
        Me.TipoDocumentoIngresso.TabIndex = 1
        Me.TipoDocumentoIngresso.TabStop = False
        Me.TipoDocumentoIngresso.Visible = False
        '
        'GrigliaIngresso
        '
        Me.GrigliaIngresso.AllowUserToAddRows = False
        Me.GrigliaIngresso.AllowUserToDeleteRows = False
        Me.GrigliaIngresso.AllowUserToResizeColumns = False
        Me.GrigliaIngresso.AllowUserToResizeRows = False
        Me.GrigliaIngresso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaIngresso.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaIngresso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaIngresso.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaIngresso.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaIngresso.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaIngresso.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaIngresso.Location = New System.Drawing.Point(1, 3)
        Me.GrigliaIngresso.MultiSelect = False
        Me.GrigliaIngresso.Name = "GrigliaIngresso"
        Me.GrigliaIngresso.RowHeadersVisible = False
        Me.GrigliaIngresso.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaIngresso.Size = New System.Drawing.Size(966, 556)
        Me.GrigliaIngresso.TabIndex = 215
        Me.GrigliaIngresso.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.DocIngresso)
        Me.GroupBox9.Location = New System.Drawing.Point(1, 556)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(385, 35)
        Me.GroupBox9.TabIndex = 212
        Me.GroupBox9.TabStop = False
        '
        'DocIngresso
        '
        Me.DocIngresso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DocIngresso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocIngresso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DocIngresso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocIngresso.FormattingEnabled = True
        Me.DocIngresso.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DocIngresso.ItemHeight = 15
        Me.DocIngresso.Location = New System.Drawing.Point(1, 9)
        Me.DocIngresso.MaxDropDownItems = 30
        Me.DocIngresso.Name = "DocIngresso"
        Me.DocIngresso.Size = New System.Drawing.Size(382, 23)
        Me.DocIngresso.TabIndex = 183
        Me.DocIngresso.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TotaleQuantitaArticoliIngresso)
        Me.GroupBox4.Controls.Add(Me.TotaleRecordIngresso)
        Me.GroupBox4.Controls.Add(Me.TotaleRitenutaIngresso)
        Me.GroupBox4.Controls.Add(Me.TotaleIvaIngresso)
        Me.GroupBox4.Controls.Add(Me.TotaleIngresso)
        Me.GroupBox4.Controls.Add(Me.TotaleImponibileIngresso)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox4.Location = New System.Drawing.Point(388, 556)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(579, 35)
        Me.GroupBox4.TabIndex = 214
        Me.GroupBox4.TabStop = False
        '
        'TotaleQuantitaArticoliIngresso
        '
        Me.TotaleQuantitaArticoliIngresso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleQuantitaArticoliIngresso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleQuantitaArticoliIngresso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleQuantitaArticoliIngresso.Location = New System.Drawing.Point(147, 10)
        Me.TotaleQuantitaArticoliIngresso.Name = "TotaleQuantitaArticoliIngresso"
        Me.TotaleQuantitaArticoliIngresso.ReadOnly = True
        Me.TotaleQuantitaArticoliIngresso.Size = New System.Drawing.Size(81, 21)
        Me.TotaleQuantitaArticoliIngresso.TabIndex = 192
        Me.TotaleQuantitaArticoliIngresso.TabStop = False
        Me.TotaleQuantitaArticoliIngresso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleRecordIngresso
        '
        Me.TotaleRecordIngresso.AutoSize = True
        Me.TotaleRecordIngresso.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleRecordIngresso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TotaleRecordIngresso.Location = New System.Drawing.Point(4, 17)
        Me.TotaleRecordIngresso.Name = "TotaleRecordIngresso"
        Me.TotaleRecordIngresso.Size = New System.Drawing.Size(92, 14)
        Me.TotaleRecordIngresso.TabIndex = 191
        Me.TotaleRecordIngresso.Text = "Totali documenti..."
        Me.TotaleRecordIngresso.Visible = False
        '
        'TotaleRitenutaIngresso
        '
        Me.TotaleRitenutaIngresso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleRitenutaIngresso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleRitenutaIngresso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleRitenutaIngresso.Location = New System.Drawing.Point(501, 10)
        Me.TotaleRitenutaIngresso.Name = "TotaleRitenutaIngresso"
        Me.TotaleRitenutaIngresso.ReadOnly = True
        Me.TotaleRitenutaIngresso.Size = New System.Drawing.Size(60, 21)
        Me.TotaleRitenutaIngresso.TabIndex = 142
        Me.TotaleRitenutaIngresso.TabStop = False
        Me.TotaleRitenutaIngresso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleIvaIngresso
        '
        Me.TotaleIvaIngresso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleIvaIngresso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleIvaIngresso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleIvaIngresso.Location = New System.Drawing.Point(329, 10)
        Me.TotaleIvaIngresso.Name = "TotaleIvaIngresso"
        Me.TotaleIvaIngresso.ReadOnly = True
        Me.TotaleIvaIngresso.Size = New System.Drawing.Size(70, 21)
        Me.TotaleIvaIngresso.TabIndex = 140
        Me.TotaleIvaIngresso.TabStop = False
        Me.TotaleIvaIngresso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleIngresso
        '
        Me.TotaleIngresso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleIngresso.BackColor = System.Drawing.SystemColors.Info
        Me.TotaleIngresso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleIngresso.Location = New System.Drawing.Point(400, 10)
        Me.TotaleIngresso.Name = "TotaleIngresso"
        Me.TotaleIngresso.ReadOnly = True
        Me.TotaleIngresso.Size = New System.Drawing.Size(100, 21)
        Me.TotaleIngresso.TabIndex = 139
        Me.TotaleIngresso.TabStop = False
        Me.TotaleIngresso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleImponibileIngresso
        '
        Me.TotaleImponibileIngresso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleImponibileIngresso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleImponibileIngresso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleImponibileIngresso.Location = New System.Drawing.Point(229, 10)
        Me.TotaleImponibileIngresso.Name = "TotaleImponibileIngresso"
        Me.TotaleImponibileIngresso.ReadOnly = True
        Me.TotaleImponibileIngresso.Size = New System.Drawing.Size(99, 21)
        Me.TotaleImponibileIngresso.TabIndex = 141
        Me.TotaleImponibileIngresso.TabStop = False
        Me.TotaleImponibileIngresso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VistaTabellare
        '
        Me.VistaTabellare.AutoSize = True
        Me.VistaTabellare.Checked = True
        Me.VistaTabellare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VistaTabellare.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VistaTabellare.ForeColor = System.Drawing.Color.Maroon
        Me.VistaTabellare.Location = New System.Drawing.Point(10, 13)
        Me.VistaTabellare.Name = "VistaTabellare"
        Me.VistaTabellare.Size = New System.Drawing.Size(117, 20)
        Me.VistaTabellare.TabIndex = 0
        Me.VistaTabellare.TabStop = True
        Me.VistaTabellare.Text = "Vista Tabellare"
        Me.VistaTabellare.UseVisualStyleBackColor = True
        '
        'VistaGrafica
        '
        Me.VistaGrafica.AutoSize = True
        Me.VistaGrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VistaGrafica.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VistaGrafica.ForeColor = System.Drawing.Color.Gray
        Me.VistaGrafica.Location = New System.Drawing.Point(10, 35)
        Me.VistaGrafica.Name = "VistaGrafica"
        Me.VistaGrafica.Size = New System.Drawing.Size(102, 20)
        Me.VistaGrafica.TabIndex = 1
        Me.VistaGrafica.Text = "Vista Grafica"
        Me.VistaGrafica.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.VistaTabellare)
        Me.GroupBox1.Controls.Add(Me.VistaGrafica)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(395, -11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(132, 60)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'ResetRagioneSociale
        '
        Me.ResetRagioneSociale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetRagioneSociale.ForeColor = System.Drawing.Color.Black
        Me.ResetRagioneSociale.Image = CType(resources.GetObject("ResetRagioneSociale.Image"), System.Drawing.Image)
        Me.ResetRagioneSociale.Location = New System.Drawing.Point(245, 32)
        Me.ResetRagioneSociale.Name = "ResetRagioneSociale"
        Me.ResetRagioneSociale.Size = New System.Drawing.Size(24, 23)
        Me.ResetRagioneSociale.TabIndex = 144
        Me.ResetRagioneSociale.TabStop = False
        Me.ResetRagioneSociale.UseVisualStyleBackColor = True
        '
        'GroupBoxMagazzino
        '
        Me.GroupBoxMagazzino.BackColor = System.Drawing.Color.White
        Me.GroupBoxMagazzino.Controls.Add(Me.CodiceMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.Magazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.LabelMagazzino)
        Me.GroupBoxMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMagazzino.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxMagazzino.Location = New System.Drawing.Point(0, -4)
        Me.GroupBoxMagazzino.Name = "GroupBoxMagazzino"
        Me.GroupBoxMagazzino.Size = New System.Drawing.Size(270, 55)
        Me.GroupBoxMagazzino.TabIndex = 256
        Me.GroupBoxMagazzino.TabStop = False
        '
        'CodiceMagazzino
        '
        Me.CodiceMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino.FormattingEnabled = True
        Me.CodiceMagazzino.Location = New System.Drawing.Point(107, 29)
        Me.CodiceMagazzino.Name = "CodiceMagazzino"
        Me.CodiceMagazzino.Size = New System.Drawing.Size(39, 23)
        Me.CodiceMagazzino.TabIndex = 1
        Me.CodiceMagazzino.Visible = False
        '
        'Magazzino
        '
        Me.Magazzino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Magazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Magazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Magazzino.Enabled = False
        Me.Magazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Magazzino.FormattingEnabled = True
        Me.Magazzino.ItemHeight = 15
        Me.Magazzino.Location = New System.Drawing.Point(2, 29)
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.Size = New System.Drawing.Size(266, 23)
        Me.Magazzino.TabIndex = 0
        Me.Magazzino.TabStop = False
        '
        'LabelMagazzino
        '
        Me.LabelMagazzino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMagazzino.BackColor = System.Drawing.Color.DarkGray
        Me.LabelMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMagazzino.ForeColor = System.Drawing.Color.White
        Me.LabelMagazzino.Location = New System.Drawing.Point(2, 9)
        Me.LabelMagazzino.Name = "LabelMagazzino"
        Me.LabelMagazzino.Size = New System.Drawing.Size(266, 19)
        Me.LabelMagazzino.TabIndex = 149
        Me.LabelMagazzino.Text = "Magazzino"
        Me.LabelMagazzino.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxCampiRinominabili
        '
        Me.GroupBoxCampiRinominabili.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo5)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo5)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo1)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo1)
        Me.GroupBoxCampiRinominabili.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCampiRinominabili.Location = New System.Drawing.Point(0, 46)
        Me.GroupBoxCampiRinominabili.Name = "GroupBoxCampiRinominabili"
        Me.GroupBoxCampiRinominabili.Size = New System.Drawing.Size(270, 131)
        Me.GroupBoxCampiRinominabili.TabIndex = 232
        Me.GroupBoxCampiRinominabili.TabStop = False
        '
        'LabelCampo5
        '
        Me.LabelCampo5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo5.BackColor = System.Drawing.Color.White
        Me.LabelCampo5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo5.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo5.Location = New System.Drawing.Point(4, 107)
        Me.LabelCampo5.Name = "LabelCampo5"
        Me.LabelCampo5.Size = New System.Drawing.Size(244, 18)
        Me.LabelCampo5.TabIndex = 44
        Me.LabelCampo5.Text = "Gruppo Provv ..."
        Me.LabelCampo5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo5
        '
        Me.Campo5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo5.BackColor = System.Drawing.Color.White
        Me.Campo5.FormattingEnabled = True
        Me.Campo5.IntegralHeight = False
        Me.Campo5.Location = New System.Drawing.Point(2, 105)
        Me.Campo5.Name = "Campo5"
        Me.Campo5.Size = New System.Drawing.Size(266, 23)
        Me.Campo5.TabIndex = 43
        '
        'LabelCampo4
        '
        Me.LabelCampo4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo4.BackColor = System.Drawing.Color.White
        Me.LabelCampo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo4.Location = New System.Drawing.Point(4, 82)
        Me.LabelCampo4.Name = "LabelCampo4"
        Me.LabelCampo4.Size = New System.Drawing.Size(244, 18)
        Me.LabelCampo4.TabIndex = 42
        Me.LabelCampo4.Text = "Campo 4 ..."
        Me.LabelCampo4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo4
        '
        Me.Campo4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo4.BackColor = System.Drawing.Color.White
        Me.Campo4.FormattingEnabled = True
        Me.Campo4.IntegralHeight = False
        Me.Campo4.Location = New System.Drawing.Point(2, 81)
        Me.Campo4.Name = "Campo4"
        Me.Campo4.Size = New System.Drawing.Size(266, 23)
        Me.Campo4.TabIndex = 3
        '
        'LabelCampo3
        '
        Me.LabelCampo3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo3.BackColor = System.Drawing.Color.White
        Me.LabelCampo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo3.Location = New System.Drawing.Point(4, 59)
        Me.LabelCampo3.Name = "LabelCampo3"
        Me.LabelCampo3.Size = New System.Drawing.Size(244, 18)
        Me.LabelCampo3.TabIndex = 40
        Me.LabelCampo3.Text = "Campo 3 ..."
        Me.LabelCampo3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo2
        '
        Me.LabelCampo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo2.BackColor = System.Drawing.Color.White
        Me.LabelCampo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo2.Location = New System.Drawing.Point(4, 35)
        Me.LabelCampo2.Name = "LabelCampo2"
        Me.LabelCampo2.Size = New System.Drawing.Size(244, 18)
        Me.LabelCampo2.TabIndex = 39
        Me.LabelCampo2.Text = "Campo 2 ..."
        Me.LabelCampo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo1
        '
        Me.LabelCampo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCampo1.BackColor = System.Drawing.Color.White
        Me.LabelCampo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo1.Location = New System.Drawing.Point(4, 11)
        Me.LabelCampo1.Name = "LabelCampo1"
        Me.LabelCampo1.Size = New System.Drawing.Size(244, 18)
        Me.LabelCampo1.TabIndex = 38
        Me.LabelCampo1.Text = "Campo 1 ..."
        Me.LabelCampo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo3
        '
        Me.Campo3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo3.BackColor = System.Drawing.Color.White
        Me.Campo3.FormattingEnabled = True
        Me.Campo3.IntegralHeight = False
        Me.Campo3.Location = New System.Drawing.Point(2, 57)
        Me.Campo3.Name = "Campo3"
        Me.Campo3.Size = New System.Drawing.Size(266, 23)
        Me.Campo3.TabIndex = 2
        '
        'Campo2
        '
        Me.Campo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo2.BackColor = System.Drawing.Color.White
        Me.Campo2.FormattingEnabled = True
        Me.Campo2.IntegralHeight = False
        Me.Campo2.Location = New System.Drawing.Point(2, 33)
        Me.Campo2.Name = "Campo2"
        Me.Campo2.Size = New System.Drawing.Size(266, 23)
        Me.Campo2.TabIndex = 1
        '
        'Campo1
        '
        Me.Campo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo1.BackColor = System.Drawing.Color.White
        Me.Campo1.FormattingEnabled = True
        Me.Campo1.IntegralHeight = False
        Me.Campo1.Location = New System.Drawing.Point(2, 9)
        Me.Campo1.Name = "Campo1"
        Me.Campo1.Size = New System.Drawing.Size(266, 23)
        Me.Campo1.TabIndex = 0
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'GroupBoxAgente
        '
        Me.GroupBoxAgente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxAgente.Controls.Add(Me.Label4)
        Me.GroupBoxAgente.Controls.Add(Me.CodiceAgente)
        Me.GroupBoxAgente.Controls.Add(Me.Agente)
        Me.GroupBoxAgente.Enabled = False
        Me.GroupBoxAgente.Location = New System.Drawing.Point(4, 632)
        Me.GroupBoxAgente.Name = "GroupBoxAgente"
        Me.GroupBoxAgente.Size = New System.Drawing.Size(277, 51)
        Me.GroupBoxAgente.TabIndex = 228
        Me.GroupBoxAgente.TabStop = False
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
        Me.Label4.Size = New System.Drawing.Size(273, 16)
        Me.Label4.TabIndex = 267
        Me.Label4.Text = "Agente"
        '
        'CodiceAgente
        '
        Me.CodiceAgente.BackColor = System.Drawing.Color.Red
        Me.CodiceAgente.FormattingEnabled = True
        Me.CodiceAgente.Location = New System.Drawing.Point(116, 28)
        Me.CodiceAgente.Name = "CodiceAgente"
        Me.CodiceAgente.Size = New System.Drawing.Size(48, 21)
        Me.CodiceAgente.TabIndex = 233
        Me.CodiceAgente.TabStop = False
        Me.CodiceAgente.Visible = False
        '
        'Agente
        '
        Me.Agente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Agente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Agente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Agente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agente.FormattingEnabled = True
        Me.Agente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Agente.IntegralHeight = False
        Me.Agente.ItemHeight = 15
        Me.Agente.Location = New System.Drawing.Point(2, 25)
        Me.Agente.Name = "Agente"
        Me.Agente.Size = New System.Drawing.Size(273, 23)
        Me.Agente.TabIndex = 183
        Me.Agente.TabStop = False
        '
        'GroupBoxTipoTotali
        '
        Me.GroupBoxTipoTotali.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxTipoTotali.Controls.Add(Me.Label8)
        Me.GroupBoxTipoTotali.Controls.Add(Me.VisualizzaTotaleDocumento)
        Me.GroupBoxTipoTotali.Controls.Add(Me.VisualizzaTotaleDovuto)
        Me.GroupBoxTipoTotali.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTipoTotali.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxTipoTotali.Location = New System.Drawing.Point(861, 52)
        Me.GroupBoxTipoTotali.Name = "GroupBoxTipoTotali"
        Me.GroupBoxTipoTotali.Size = New System.Drawing.Size(400, 30)
        Me.GroupBoxTipoTotali.TabIndex = 262
        Me.GroupBoxTipoTotali.TabStop = False
        Me.GroupBoxTipoTotali.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(203, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 14)
        Me.Label8.TabIndex = 190
        Me.Label8.Text = "/"
        '
        'VisualizzaTotaleDocumento
        '
        Me.VisualizzaTotaleDocumento.AutoSize = True
        Me.VisualizzaTotaleDocumento.Checked = True
        Me.VisualizzaTotaleDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaTotaleDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaTotaleDocumento.ForeColor = System.Drawing.Color.DimGray
        Me.VisualizzaTotaleDocumento.Location = New System.Drawing.Point(12, 8)
        Me.VisualizzaTotaleDocumento.Name = "VisualizzaTotaleDocumento"
        Me.VisualizzaTotaleDocumento.Size = New System.Drawing.Size(180, 19)
        Me.VisualizzaTotaleDocumento.TabIndex = 0
        Me.VisualizzaTotaleDocumento.TabStop = True
        Me.VisualizzaTotaleDocumento.Text = "Visualizza Totale documento"
        Me.VisualizzaTotaleDocumento.UseVisualStyleBackColor = True
        '
        'VisualizzaTotaleDovuto
        '
        Me.VisualizzaTotaleDovuto.AutoSize = True
        Me.VisualizzaTotaleDovuto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaTotaleDovuto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaTotaleDovuto.ForeColor = System.Drawing.Color.DimGray
        Me.VisualizzaTotaleDovuto.Location = New System.Drawing.Point(230, 8)
        Me.VisualizzaTotaleDovuto.Name = "VisualizzaTotaleDovuto"
        Me.VisualizzaTotaleDovuto.Size = New System.Drawing.Size(154, 19)
        Me.VisualizzaTotaleDovuto.TabIndex = 1
        Me.VisualizzaTotaleDovuto.Text = "Visualizza Totale dovuto"
        Me.VisualizzaTotaleDovuto.UseVisualStyleBackColor = True
        '
        'GroupBoxOrdinamentoArticoli
        '
        Me.GroupBoxOrdinamentoArticoli.Controls.Add(Me.Label5)
        Me.GroupBoxOrdinamentoArticoli.Controls.Add(Me.OrdinamentoArticoli)
        Me.GroupBoxOrdinamentoArticoli.Enabled = False
        Me.GroupBoxOrdinamentoArticoli.Location = New System.Drawing.Point(0, 172)
        Me.GroupBoxOrdinamentoArticoli.Name = "GroupBoxOrdinamentoArticoli"
        Me.GroupBoxOrdinamentoArticoli.Size = New System.Drawing.Size(270, 53)
        Me.GroupBoxOrdinamentoArticoli.TabIndex = 263
        Me.GroupBoxOrdinamentoArticoli.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(2, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(266, 16)
        Me.Label5.TabIndex = 268
        Me.Label5.Text = "Ordinamento"
        '
        'OrdinamentoArticoli
        '
        Me.OrdinamentoArticoli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrdinamentoArticoli.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OrdinamentoArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdinamentoArticoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OrdinamentoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinamentoArticoli.FormattingEnabled = True
        Me.OrdinamentoArticoli.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OrdinamentoArticoli.ItemHeight = 15
        Me.OrdinamentoArticoli.Items.AddRange(New Object() {"Ordina per codice", "Ordina per descrizione", "Ordina per prezzo crescente", "Ordina per prezzo decrescente", "Ordina per quantità crescente", "Ordina per quantità decrescente"})
        Me.OrdinamentoArticoli.Location = New System.Drawing.Point(2, 27)
        Me.OrdinamentoArticoli.MaxDropDownItems = 30
        Me.OrdinamentoArticoli.Name = "OrdinamentoArticoli"
        Me.OrdinamentoArticoli.Size = New System.Drawing.Size(266, 23)
        Me.OrdinamentoArticoli.TabIndex = 183
        Me.OrdinamentoArticoli.TabStop = False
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
        Me.MenuStrip2.TabIndex = 283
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
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 297
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Oggi)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.LabelAl)
        Me.GroupBox2.Controls.Add(Me.LabelDal)
        Me.GroupBox2.Controls.Add(Me.ResetDate)
        Me.GroupBox2.Controls.Add(Me.Mese)
        Me.GroupBox2.Controls.Add(Me.Dal)
        Me.GroupBox2.Controls.Add(Me.Anno)
        Me.GroupBox2.Controls.Add(Me.MeseCorrente)
        Me.GroupBox2.Controls.Add(Me.Al)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(277, 76)
        Me.GroupBox2.TabIndex = 298
        Me.GroupBox2.TabStop = False
        '
        'Oggi
        '
        Me.Oggi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Oggi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Oggi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Oggi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Oggi.Location = New System.Drawing.Point(251, 25)
        Me.Oggi.Name = "Oggi"
        Me.Oggi.Size = New System.Drawing.Size(25, 25)
        Me.Oggi.TabIndex = 551
        Me.Oggi.TabStop = False
        Me.Oggi.Text = "«"
        Me.Oggi.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Location = New System.Drawing.Point(2, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(273, 16)
        Me.Label11.TabIndex = 550
        Me.Label11.Text = "Periodo"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAl
        '
        Me.LabelAl.BackColor = System.Drawing.Color.White
        Me.LabelAl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAl.ForeColor = System.Drawing.Color.Silver
        Me.LabelAl.Location = New System.Drawing.Point(82, 28)
        Me.LabelAl.Name = "LabelAl"
        Me.LabelAl.Size = New System.Drawing.Size(76, 18)
        Me.LabelAl.TabIndex = 549
        Me.LabelAl.Text = "Al ..."
        Me.LabelAl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelDal
        '
        Me.LabelDal.BackColor = System.Drawing.Color.White
        Me.LabelDal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDal.ForeColor = System.Drawing.Color.Silver
        Me.LabelDal.Location = New System.Drawing.Point(3, 28)
        Me.LabelDal.Name = "LabelDal"
        Me.LabelDal.Size = New System.Drawing.Size(76, 18)
        Me.LabelDal.TabIndex = 548
        Me.LabelDal.Text = "Dal ..."
        Me.LabelDal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ResetDate
        '
        Me.ResetDate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetDate.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ResetDate.Image = CType(resources.GetObject("ResetDate.Image"), System.Drawing.Image)
        Me.ResetDate.Location = New System.Drawing.Point(251, 49)
        Me.ResetDate.Name = "ResetDate"
        Me.ResetDate.Size = New System.Drawing.Size(25, 25)
        Me.ResetDate.TabIndex = 174
        Me.ResetDate.TabStop = False
        Me.ResetDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ResetDate.UseVisualStyleBackColor = True
        '
        'Mese
        '
        Me.Mese.BackColor = System.Drawing.Color.White
        Me.Mese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mese.FormattingEnabled = True
        Me.Mese.IntegralHeight = False
        Me.Mese.Items.AddRange(New Object() {"", "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.Mese.Location = New System.Drawing.Point(2, 50)
        Me.Mese.Name = "Mese"
        Me.Mese.Size = New System.Drawing.Size(157, 23)
        Me.Mese.TabIndex = 173
        Me.Mese.TabStop = False
        '
        'Dal
        '
        Me.Dal.BackColor = System.Drawing.Color.White
        Me.Dal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dal.Location = New System.Drawing.Point(2, 26)
        Me.Dal.Multiline = True
        Me.Dal.Name = "Dal"
        Me.Dal.Size = New System.Drawing.Size(78, 23)
        Me.Dal.TabIndex = 547
        Me.Dal.TabStop = False
        Me.Dal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Anno
        '
        Me.Anno.BackColor = System.Drawing.Color.White
        Me.Anno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Anno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anno.FormattingEnabled = True
        Me.Anno.IntegralHeight = False
        Me.Anno.Location = New System.Drawing.Point(160, 50)
        Me.Anno.Name = "Anno"
        Me.Anno.Size = New System.Drawing.Size(91, 23)
        Me.Anno.TabIndex = 2
        Me.Anno.TabStop = False
        '
        'MeseCorrente
        '
        Me.MeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MeseCorrente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MeseCorrente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MeseCorrente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MeseCorrente.Location = New System.Drawing.Point(159, 25)
        Me.MeseCorrente.Name = "MeseCorrente"
        Me.MeseCorrente.Size = New System.Drawing.Size(93, 25)
        Me.MeseCorrente.TabIndex = 173
        Me.MeseCorrente.TabStop = False
        Me.MeseCorrente.Text = "Mese corr."
        Me.MeseCorrente.UseVisualStyleBackColor = True
        '
        'Al
        '
        Me.Al.BackColor = System.Drawing.Color.White
        Me.Al.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Al.Location = New System.Drawing.Point(81, 26)
        Me.Al.Multiline = True
        Me.Al.Name = "Al"
        Me.Al.Size = New System.Drawing.Size(78, 23)
        Me.Al.TabIndex = 1
        Me.Al.TabStop = False
        Me.Al.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CercaAnagrafica)
        Me.GroupBox5.Controls.Add(Me.LabelCodiceFiscale)
        Me.GroupBox5.Controls.Add(Me.ResetRagioneSociale)
        Me.GroupBox5.Controls.Add(Me.LabelPartitaIva)
        Me.GroupBox5.Controls.Add(Me.LabelRagioneSociale)
        Me.GroupBox5.Controls.Add(Me.LabelCodice)
        Me.GroupBox5.Controls.Add(Me.CodiceFiscale)
        Me.GroupBox5.Controls.Add(Me.RagioneSociale)
        Me.GroupBox5.Controls.Add(Me.PartitaIva)
        Me.GroupBox5.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox5.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(0, -5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(270, 57)
        Me.GroupBox5.TabIndex = 299
        Me.GroupBox5.TabStop = False
        '
        'CercaAnagrafica
        '
        Me.CercaAnagrafica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CercaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaAnagrafica.ForeColor = System.Drawing.Color.Black
        Me.CercaAnagrafica.Image = CType(resources.GetObject("CercaAnagrafica.Image"), System.Drawing.Image)
        Me.CercaAnagrafica.Location = New System.Drawing.Point(245, 8)
        Me.CercaAnagrafica.Name = "CercaAnagrafica"
        Me.CercaAnagrafica.Size = New System.Drawing.Size(24, 25)
        Me.CercaAnagrafica.TabIndex = 358
        Me.CercaAnagrafica.TabStop = False
        Me.CercaAnagrafica.UseVisualStyleBackColor = True
        '
        'LabelCodiceFiscale
        '
        Me.LabelCodiceFiscale.BackColor = System.Drawing.Color.White
        Me.LabelCodiceFiscale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceFiscale.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceFiscale.Location = New System.Drawing.Point(119, 34)
        Me.LabelCodiceFiscale.Name = "LabelCodiceFiscale"
        Me.LabelCodiceFiscale.Size = New System.Drawing.Size(124, 18)
        Me.LabelCodiceFiscale.TabIndex = 270
        Me.LabelCodiceFiscale.Text = "Codice Fiscale ..."
        Me.LabelCodiceFiscale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPartitaIva
        '
        Me.LabelPartitaIva.BackColor = System.Drawing.Color.White
        Me.LabelPartitaIva.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelPartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPartitaIva.ForeColor = System.Drawing.Color.Silver
        Me.LabelPartitaIva.Location = New System.Drawing.Point(4, 34)
        Me.LabelPartitaIva.Name = "LabelPartitaIva"
        Me.LabelPartitaIva.Size = New System.Drawing.Size(109, 18)
        Me.LabelPartitaIva.TabIndex = 269
        Me.LabelPartitaIva.Text = "P.Iva ..."
        Me.LabelPartitaIva.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelRagioneSociale
        '
        Me.LabelRagioneSociale.BackColor = System.Drawing.Color.White
        Me.LabelRagioneSociale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRagioneSociale.ForeColor = System.Drawing.Color.Silver
        Me.LabelRagioneSociale.Location = New System.Drawing.Point(63, 10)
        Me.LabelRagioneSociale.Name = "LabelRagioneSociale"
        Me.LabelRagioneSociale.Size = New System.Drawing.Size(163, 21)
        Me.LabelRagioneSociale.TabIndex = 268
        Me.LabelRagioneSociale.Text = "Ragione Sociale ..."
        Me.LabelRagioneSociale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCodice
        '
        Me.LabelCodice.BackColor = System.Drawing.Color.White
        Me.LabelCodice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodice.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodice.Location = New System.Drawing.Point(4, 10)
        Me.LabelCodice.Name = "LabelCodice"
        Me.LabelCodice.Size = New System.Drawing.Size(56, 21)
        Me.LabelCodice.TabIndex = 267
        Me.LabelCodice.Text = "Codice"
        Me.LabelCodice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CodiceFiscale
        '
        Me.CodiceFiscale.BackColor = System.Drawing.Color.White
        Me.CodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFiscale.Location = New System.Drawing.Point(117, 33)
        Me.CodiceFiscale.Name = "CodiceFiscale"
        Me.CodiceFiscale.Size = New System.Drawing.Size(128, 21)
        Me.CodiceFiscale.TabIndex = 145
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.Color.White
        Me.RagioneSociale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.ItemHeight = 15
        Me.RagioneSociale.Location = New System.Drawing.Point(62, 9)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(183, 23)
        Me.RagioneSociale.TabIndex = 5
        '
        'PartitaIva
        '
        Me.PartitaIva.BackColor = System.Drawing.Color.White
        Me.PartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIva.Location = New System.Drawing.Point(2, 33)
        Me.PartitaIva.Name = "PartitaIva"
        Me.PartitaIva.Size = New System.Drawing.Size(114, 21)
        Me.PartitaIva.TabIndex = 6
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(118, 61)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.IndiceAnagrafica.TabIndex = 140
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.CodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(2, 9)
        Me.CodiceAnagrafica.Multiline = True
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(59, 23)
        Me.CodiceAnagrafica.TabIndex = 4
        '
        'TimerStampa
        '
        Me.TimerStampa.Interval = 1000
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(945, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(256, 43)
        Me.LabelMenuTitolo.TabIndex = 300
        Me.LabelMenuTitolo.Text = "» statistiche ..."
        '
        'GroupBoxComboRiferimentoDocumento
        '
        Me.GroupBoxComboRiferimentoDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxComboRiferimentoDocumento.Controls.Add(Me.Label3)
        Me.GroupBoxComboRiferimentoDocumento.Controls.Add(Me.ComboRiferimentoDocumento)
        Me.GroupBoxComboRiferimentoDocumento.Controls.Add(Me.Label1)
        Me.GroupBoxComboRiferimentoDocumento.Enabled = False
        Me.GroupBoxComboRiferimentoDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.GroupBoxComboRiferimentoDocumento.Location = New System.Drawing.Point(4, 584)
        Me.GroupBoxComboRiferimentoDocumento.Name = "GroupBoxComboRiferimentoDocumento"
        Me.GroupBoxComboRiferimentoDocumento.Size = New System.Drawing.Size(277, 52)
        Me.GroupBoxComboRiferimentoDocumento.TabIndex = 306
        Me.GroupBoxComboRiferimentoDocumento.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(171, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 12)
        Me.Label3.TabIndex = 196
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.ComboRiferimentoDocumento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ComboRiferimentoDocumento.IntegralHeight = False
        Me.ComboRiferimentoDocumento.ItemHeight = 15
        Me.ComboRiferimentoDocumento.Location = New System.Drawing.Point(2, 26)
        Me.ComboRiferimentoDocumento.MaxLength = 255
        Me.ComboRiferimentoDocumento.Name = "ComboRiferimentoDocumento"
        Me.ComboRiferimentoDocumento.Size = New System.Drawing.Size(273, 23)
        Me.ComboRiferimentoDocumento.TabIndex = 2
        Me.ComboRiferimentoDocumento.TabStop = False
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
        Me.Label1.Size = New System.Drawing.Size(273, 16)
        Me.Label1.TabIndex = 264
        Me.Label1.Text = "Riferimento"
        '
        'TipoVisualizzazione
        '
        Me.TipoVisualizzazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoVisualizzazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoVisualizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoVisualizzazione.FormattingEnabled = True
        Me.TipoVisualizzazione.Items.AddRange(New Object() {"Documenti (tutti)", "Documenti (che creano credito/debito)", "Iva (tutti)", "Iva (documenti che creano credito/debito)", "Articoli (tutti)", "Articoli (solo movimentati)"})
        Me.TipoVisualizzazione.Location = New System.Drawing.Point(2, 26)
        Me.TipoVisualizzazione.Name = "TipoVisualizzazione"
        Me.TipoVisualizzazione.Size = New System.Drawing.Size(273, 23)
        Me.TipoVisualizzazione.TabIndex = 213
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.TipoVisualizzazione)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(4, 125)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(277, 52)
        Me.GroupBox6.TabIndex = 307
        Me.GroupBox6.TabStop = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(2, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(273, 16)
        Me.Label12.TabIndex = 266
        Me.Label12.Text = "Tipo Statistiche"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(4, 179)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(280, 302)
        Me.TabControl2.TabIndex = 308
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBoxCampiParametriciAnagrafiche)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(272, 274)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Clienti / Fornitori"
        Me.TabPage1.UseVisualStyleBackColor = True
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
        Me.GroupBoxCampiParametriciAnagrafiche.Location = New System.Drawing.Point(0, 47)
        Me.GroupBoxCampiParametriciAnagrafiche.Name = "GroupBoxCampiParametriciAnagrafiche"
        Me.GroupBoxCampiParametriciAnagrafiche.Size = New System.Drawing.Size(270, 227)
        Me.GroupBoxCampiParametriciAnagrafiche.TabIndex = 300
        Me.GroupBoxCampiParametriciAnagrafiche.TabStop = False
        '
        'LabelCampo9Anagrafiche
        '
        Me.LabelCampo9Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo9Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo9Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo9Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo9Anagrafiche.Location = New System.Drawing.Point(5, 203)
        Me.LabelCampo9Anagrafiche.Name = "LabelCampo9Anagrafiche"
        Me.LabelCampo9Anagrafiche.Size = New System.Drawing.Size(243, 18)
        Me.LabelCampo9Anagrafiche.TabIndex = 241
        Me.LabelCampo9Anagrafiche.Text = "Campo 9 ..."
        Me.LabelCampo9Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo8Anagrafiche
        '
        Me.LabelCampo8Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo8Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo8Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo8Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo8Anagrafiche.Location = New System.Drawing.Point(5, 179)
        Me.LabelCampo8Anagrafiche.Name = "LabelCampo8Anagrafiche"
        Me.LabelCampo8Anagrafiche.Size = New System.Drawing.Size(243, 18)
        Me.LabelCampo8Anagrafiche.TabIndex = 240
        Me.LabelCampo8Anagrafiche.Text = "Campo 8 ..."
        Me.LabelCampo8Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo7Anagrafiche
        '
        Me.LabelCampo7Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo7Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo7Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo7Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo7Anagrafiche.Location = New System.Drawing.Point(5, 155)
        Me.LabelCampo7Anagrafiche.Name = "LabelCampo7Anagrafiche"
        Me.LabelCampo7Anagrafiche.Size = New System.Drawing.Size(243, 18)
        Me.LabelCampo7Anagrafiche.TabIndex = 239
        Me.LabelCampo7Anagrafiche.Text = "Campo 7 ..."
        Me.LabelCampo7Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo6Anagrafiche
        '
        Me.LabelCampo6Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo6Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo6Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo6Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo6Anagrafiche.Location = New System.Drawing.Point(5, 131)
        Me.LabelCampo6Anagrafiche.Name = "LabelCampo6Anagrafiche"
        Me.LabelCampo6Anagrafiche.Size = New System.Drawing.Size(243, 18)
        Me.LabelCampo6Anagrafiche.TabIndex = 238
        Me.LabelCampo6Anagrafiche.Text = "Campo 6 ..."
        Me.LabelCampo6Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo5Anagrafiche
        '
        Me.LabelCampo5Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo5Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo5Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo5Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo5Anagrafiche.Location = New System.Drawing.Point(5, 107)
        Me.LabelCampo5Anagrafiche.Name = "LabelCampo5Anagrafiche"
        Me.LabelCampo5Anagrafiche.Size = New System.Drawing.Size(243, 18)
        Me.LabelCampo5Anagrafiche.TabIndex = 237
        Me.LabelCampo5Anagrafiche.Text = "Campo 5 ..."
        Me.LabelCampo5Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo4Anagrafiche
        '
        Me.LabelCampo4Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo4Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo4Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo4Anagrafiche.Location = New System.Drawing.Point(5, 83)
        Me.LabelCampo4Anagrafiche.Name = "LabelCampo4Anagrafiche"
        Me.LabelCampo4Anagrafiche.Size = New System.Drawing.Size(243, 18)
        Me.LabelCampo4Anagrafiche.TabIndex = 236
        Me.LabelCampo4Anagrafiche.Text = "Campo 4 ..."
        Me.LabelCampo4Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo3Anagrafiche
        '
        Me.LabelCampo3Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo3Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo3Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo3Anagrafiche.Location = New System.Drawing.Point(5, 60)
        Me.LabelCampo3Anagrafiche.Name = "LabelCampo3Anagrafiche"
        Me.LabelCampo3Anagrafiche.Size = New System.Drawing.Size(243, 18)
        Me.LabelCampo3Anagrafiche.TabIndex = 235
        Me.LabelCampo3Anagrafiche.Text = "Campo 3 ..."
        Me.LabelCampo3Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo2Anagrafiche
        '
        Me.LabelCampo2Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo2Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo2Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo2Anagrafiche.Location = New System.Drawing.Point(5, 36)
        Me.LabelCampo2Anagrafiche.Name = "LabelCampo2Anagrafiche"
        Me.LabelCampo2Anagrafiche.Size = New System.Drawing.Size(243, 18)
        Me.LabelCampo2Anagrafiche.TabIndex = 234
        Me.LabelCampo2Anagrafiche.Text = "Campo 2 ..."
        Me.LabelCampo2Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo1Anagrafiche
        '
        Me.LabelCampo1Anagrafiche.BackColor = System.Drawing.Color.White
        Me.LabelCampo1Anagrafiche.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo1Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1Anagrafiche.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo1Anagrafiche.Location = New System.Drawing.Point(5, 12)
        Me.LabelCampo1Anagrafiche.Name = "LabelCampo1Anagrafiche"
        Me.LabelCampo1Anagrafiche.Size = New System.Drawing.Size(243, 18)
        Me.LabelCampo1Anagrafiche.TabIndex = 233
        Me.LabelCampo1Anagrafiche.Text = "Campo 1 ..."
        Me.LabelCampo1Anagrafiche.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo9Anagrafiche
        '
        Me.Campo9Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo9Anagrafiche.FormattingEnabled = True
        Me.Campo9Anagrafiche.Location = New System.Drawing.Point(2, 201)
        Me.Campo9Anagrafiche.Name = "Campo9Anagrafiche"
        Me.Campo9Anagrafiche.Size = New System.Drawing.Size(266, 23)
        Me.Campo9Anagrafiche.TabIndex = 232
        '
        'Campo8Anagrafiche
        '
        Me.Campo8Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo8Anagrafiche.FormattingEnabled = True
        Me.Campo8Anagrafiche.Location = New System.Drawing.Point(2, 177)
        Me.Campo8Anagrafiche.Name = "Campo8Anagrafiche"
        Me.Campo8Anagrafiche.Size = New System.Drawing.Size(266, 23)
        Me.Campo8Anagrafiche.TabIndex = 231
        '
        'Campo7Anagrafiche
        '
        Me.Campo7Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo7Anagrafiche.FormattingEnabled = True
        Me.Campo7Anagrafiche.Location = New System.Drawing.Point(2, 153)
        Me.Campo7Anagrafiche.Name = "Campo7Anagrafiche"
        Me.Campo7Anagrafiche.Size = New System.Drawing.Size(266, 23)
        Me.Campo7Anagrafiche.TabIndex = 230
        '
        'Campo6Anagrafiche
        '
        Me.Campo6Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo6Anagrafiche.FormattingEnabled = True
        Me.Campo6Anagrafiche.Location = New System.Drawing.Point(2, 129)
        Me.Campo6Anagrafiche.Name = "Campo6Anagrafiche"
        Me.Campo6Anagrafiche.Size = New System.Drawing.Size(266, 23)
        Me.Campo6Anagrafiche.TabIndex = 229
        '
        'Campo5Anagrafiche
        '
        Me.Campo5Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo5Anagrafiche.FormattingEnabled = True
        Me.Campo5Anagrafiche.Location = New System.Drawing.Point(2, 105)
        Me.Campo5Anagrafiche.Name = "Campo5Anagrafiche"
        Me.Campo5Anagrafiche.Size = New System.Drawing.Size(266, 23)
        Me.Campo5Anagrafiche.TabIndex = 228
        '
        'Campo4Anagrafiche
        '
        Me.Campo4Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo4Anagrafiche.FormattingEnabled = True
        Me.Campo4Anagrafiche.Location = New System.Drawing.Point(2, 81)
        Me.Campo4Anagrafiche.Name = "Campo4Anagrafiche"
        Me.Campo4Anagrafiche.Size = New System.Drawing.Size(266, 23)
        Me.Campo4Anagrafiche.TabIndex = 227
        '
        'Campo3Anagrafiche
        '
        Me.Campo3Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo3Anagrafiche.FormattingEnabled = True
        Me.Campo3Anagrafiche.Location = New System.Drawing.Point(2, 57)
        Me.Campo3Anagrafiche.Name = "Campo3Anagrafiche"
        Me.Campo3Anagrafiche.Size = New System.Drawing.Size(266, 23)
        Me.Campo3Anagrafiche.TabIndex = 226
        '
        'Campo2Anagrafiche
        '
        Me.Campo2Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo2Anagrafiche.FormattingEnabled = True
        Me.Campo2Anagrafiche.Location = New System.Drawing.Point(2, 33)
        Me.Campo2Anagrafiche.Name = "Campo2Anagrafiche"
        Me.Campo2Anagrafiche.Size = New System.Drawing.Size(266, 23)
        Me.Campo2Anagrafiche.TabIndex = 225
        '
        'Campo1Anagrafiche
        '
        Me.Campo1Anagrafiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo1Anagrafiche.FormattingEnabled = True
        Me.Campo1Anagrafiche.Location = New System.Drawing.Point(2, 9)
        Me.Campo1Anagrafiche.Name = "Campo1Anagrafiche"
        Me.Campo1Anagrafiche.Size = New System.Drawing.Size(266, 23)
        Me.Campo1Anagrafiche.TabIndex = 224
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBoxMagazzino)
        Me.TabPage2.Controls.Add(Me.GroupBoxCampiRinominabili)
        Me.TabPage2.Controls.Add(Me.GroupBoxOrdinamentoArticoli)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(272, 274)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Articoli"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'F_StatisticheNEW
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.GroupBoxTipoTotali)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBoxComboRiferimentoDocumento)
        Me.Controls.Add(Me.GroupBoxAgente)
        Me.Controls.Add(Me.GroupBox6)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_StatisticheNEW"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Statistiche"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageInUscita.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.GrigliaUscita, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.TabPageInIngresso.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.GrigliaIngresso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxMagazzino.ResumeLayout(False)
        Me.GroupBoxCampiRinominabili.ResumeLayout(False)
        Me.GroupBoxAgente.ResumeLayout(False)
        Me.GroupBoxTipoTotali.ResumeLayout(False)
        Me.GroupBoxTipoTotali.PerformLayout()
        Me.GroupBoxOrdinamentoArticoli.ResumeLayout(False)
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBoxComboRiferimentoDocumento.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBoxCampiParametriciAnagrafiche.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
