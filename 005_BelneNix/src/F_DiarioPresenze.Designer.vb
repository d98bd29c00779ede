<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_DiarioPresenze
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_DiarioPresenze))
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GrigliaRiepilogoTMP = New System.Windows.Forms.DataGridView()
        Me.ColoreDomenica = New System.Windows.Forms.TextBox()
        Me.ColoreSabato = New System.Windows.Forms.TextBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CancellaMese = New System.Windows.Forms.Button()
        Me.CreaSalvaMese = New System.Windows.Forms.Button()
        Me.Mese = New System.Windows.Forms.ComboBox()
        Me.Anno = New System.Windows.Forms.ComboBox()
        Me.MeseCorrente = New System.Windows.Forms.Button()
        Me.TimerProgressBar = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LabelAnno = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GrigliaRiepilogo = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.TipologieMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabellaTipologieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaTipologieMeseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DipendentiMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiDipendenteAMeseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RimuoviDipendenteDaMeseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrigliaRiepilogoTMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.GrigliaRiepilogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GrigliaRiepilogoTMP)
        Me.GroupBox2.Controls.Add(Me.ColoreDomenica)
        Me.GroupBox2.Controls.Add(Me.ColoreSabato)
        Me.GroupBox2.Controls.Add(Me.Griglia)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 169)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1256, 514)
        Me.GroupBox2.TabIndex = 268
        Me.GroupBox2.TabStop = False
        '
        'GrigliaRiepilogoTMP
        '
        Me.GrigliaRiepilogoTMP.AllowUserToResizeColumns = False
        Me.GrigliaRiepilogoTMP.AllowUserToResizeRows = False
        Me.GrigliaRiepilogoTMP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaRiepilogoTMP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GrigliaRiepilogoTMP.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaRiepilogoTMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaRiepilogoTMP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaRiepilogoTMP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaRiepilogoTMP.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GrigliaRiepilogoTMP.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaRiepilogoTMP.Location = New System.Drawing.Point(583, 29)
        Me.GrigliaRiepilogoTMP.MultiSelect = False
        Me.GrigliaRiepilogoTMP.Name = "GrigliaRiepilogoTMP"
        Me.GrigliaRiepilogoTMP.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaRiepilogoTMP.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaRiepilogoTMP.RowHeadersVisible = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.GrigliaRiepilogoTMP.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.GrigliaRiepilogoTMP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaRiepilogoTMP.Size = New System.Drawing.Size(662, 249)
        Me.GrigliaRiepilogoTMP.TabIndex = 153
        Me.GrigliaRiepilogoTMP.Visible = False
        '
        'ColoreDomenica
        '
        Me.ColoreDomenica.BackColor = System.Drawing.Color.Gainsboro
        Me.ColoreDomenica.Location = New System.Drawing.Point(180, 109)
        Me.ColoreDomenica.Name = "ColoreDomenica"
        Me.ColoreDomenica.Size = New System.Drawing.Size(57, 21)
        Me.ColoreDomenica.TabIndex = 151
        Me.ColoreDomenica.Visible = False
        '
        'ColoreSabato
        '
        Me.ColoreSabato.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ColoreSabato.Location = New System.Drawing.Point(180, 82)
        Me.ColoreSabato.Name = "ColoreSabato"
        Me.ColoreSabato.Size = New System.Drawing.Size(57, 21)
        Me.ColoreSabato.TabIndex = 150
        Me.ColoreSabato.Visible = False
        '
        'Griglia
        '
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Griglia.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle5
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 9)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Griglia.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.Griglia.RowHeadersVisible = False
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(167, Byte), Integer), CType(CType(38, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        Me.Griglia.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(1252, 502)
        Me.Griglia.TabIndex = 149
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CancellaMese)
        Me.GroupBox1.Controls.Add(Me.CreaSalvaMese)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox1.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(298, 67)
        Me.GroupBox1.TabIndex = 269
        Me.GroupBox1.TabStop = False
        '
        'CancellaMese
        '
        Me.CancellaMese.BackColor = System.Drawing.SystemColors.Control
        Me.CancellaMese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaMese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaMese.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CancellaMese.Image = CType(resources.GetObject("CancellaMese.Image"), System.Drawing.Image)
        Me.CancellaMese.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancellaMese.Location = New System.Drawing.Point(164, 8)
        Me.CancellaMese.Name = "CancellaMese"
        Me.CancellaMese.Size = New System.Drawing.Size(133, 57)
        Me.CancellaMese.TabIndex = 10
        Me.CancellaMese.TabStop = False
        Me.CancellaMese.Text = "Cancella mese"
        Me.CancellaMese.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancellaMese.UseVisualStyleBackColor = True
        '
        'CreaSalvaMese
        '
        Me.CreaSalvaMese.BackColor = System.Drawing.SystemColors.Control
        Me.CreaSalvaMese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaSalvaMese.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaSalvaMese.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CreaSalvaMese.Image = CType(resources.GetObject("CreaSalvaMese.Image"), System.Drawing.Image)
        Me.CreaSalvaMese.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CreaSalvaMese.Location = New System.Drawing.Point(1, 8)
        Me.CreaSalvaMese.Name = "CreaSalvaMese"
        Me.CreaSalvaMese.Size = New System.Drawing.Size(164, 57)
        Me.CreaSalvaMese.TabIndex = 9
        Me.CreaSalvaMese.TabStop = False
        Me.CreaSalvaMese.Text = "Salva mese ..."
        Me.CreaSalvaMese.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CreaSalvaMese.UseVisualStyleBackColor = True
        '
        'Mese
        '
        Me.Mese.BackColor = System.Drawing.Color.White
        Me.Mese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mese.FormattingEnabled = True
        Me.Mese.Items.AddRange(New Object() {"Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.Mese.Location = New System.Drawing.Point(2, 25)
        Me.Mese.Name = "Mese"
        Me.Mese.Size = New System.Drawing.Size(167, 23)
        Me.Mese.TabIndex = 176
        Me.Mese.TabStop = False
        '
        'Anno
        '
        Me.Anno.BackColor = System.Drawing.Color.White
        Me.Anno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Anno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anno.FormattingEnabled = True
        Me.Anno.Location = New System.Drawing.Point(170, 25)
        Me.Anno.Name = "Anno"
        Me.Anno.Size = New System.Drawing.Size(100, 23)
        Me.Anno.TabIndex = 174
        Me.Anno.TabStop = False
        '
        'MeseCorrente
        '
        Me.MeseCorrente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MeseCorrente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MeseCorrente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MeseCorrente.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MeseCorrente.Location = New System.Drawing.Point(270, 24)
        Me.MeseCorrente.Name = "MeseCorrente"
        Me.MeseCorrente.Size = New System.Drawing.Size(27, 25)
        Me.MeseCorrente.TabIndex = 175
        Me.MeseCorrente.TabStop = False
        Me.MeseCorrente.Text = "M"
        Me.MeseCorrente.UseVisualStyleBackColor = True
        '
        'TimerProgressBar
        '
        Me.TimerProgressBar.Interval = 1000
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.LabelAnno)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.GrigliaRiepilogo)
        Me.GroupBox4.Location = New System.Drawing.Point(308, 55)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(952, 118)
        Me.GroupBox4.TabIndex = 270
        Me.GroupBox4.TabStop = False
        '
        'LabelAnno
        '
        Me.LabelAnno.AutoSize = True
        Me.LabelAnno.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelAnno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnno.ForeColor = System.Drawing.Color.DimGray
        Me.LabelAnno.Location = New System.Drawing.Point(112, 8)
        Me.LabelAnno.Name = "LabelAnno"
        Me.LabelAnno.Size = New System.Drawing.Size(43, 15)
        Me.LabelAnno.TabIndex = 153
        Me.LabelAnno.Text = "(anno)"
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
        Me.Label2.Size = New System.Drawing.Size(948, 16)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "Riepilogo Annuale"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrigliaRiepilogo
        '
        Me.GrigliaRiepilogo.AllowUserToResizeColumns = False
        Me.GrigliaRiepilogo.AllowUserToResizeRows = False
        Me.GrigliaRiepilogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaRiepilogo.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GrigliaRiepilogo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaRiepilogo.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaRiepilogo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.GrigliaRiepilogo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaRiepilogo.DefaultCellStyle = DataGridViewCellStyle9
        Me.GrigliaRiepilogo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GrigliaRiepilogo.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaRiepilogo.Location = New System.Drawing.Point(2, 25)
        Me.GrigliaRiepilogo.MultiSelect = False
        Me.GrigliaRiepilogo.Name = "GrigliaRiepilogo"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaRiepilogo.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.GrigliaRiepilogo.RowHeadersVisible = False
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Info
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        Me.GrigliaRiepilogo.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.GrigliaRiepilogo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaRiepilogo.Size = New System.Drawing.Size(948, 90)
        Me.GrigliaRiepilogo.TabIndex = 152
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Mese)
        Me.GroupBox3.Controls.Add(Me.MeseCorrente)
        Me.GroupBox3.Controls.Add(Me.Anno)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 122)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(298, 51)
        Me.GroupBox3.TabIndex = 271
        Me.GroupBox3.TabStop = False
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
        Me.Label4.Size = New System.Drawing.Size(294, 16)
        Me.Label4.TabIndex = 263
        Me.Label4.Text = "Selezione Mese"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Esporta, Me.Stampa, Me.TipologieMenu, Me.DipendentiMenu})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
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
        'TipologieMenu
        '
        Me.TipologieMenu.AutoSize = False
        Me.TipologieMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabellaTipologieToolStripMenuItem, Me.AggiornaTipologieMeseToolStripMenuItem})
        Me.TipologieMenu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipologieMenu.ForeColor = System.Drawing.Color.Black
        Me.TipologieMenu.Image = CType(resources.GetObject("TipologieMenu.Image"), System.Drawing.Image)
        Me.TipologieMenu.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TipologieMenu.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TipologieMenu.Name = "TipologieMenu"
        Me.TipologieMenu.Size = New System.Drawing.Size(80, 50)
        Me.TipologieMenu.Text = "Tipologie"
        Me.TipologieMenu.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TipologieMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabellaTipologieToolStripMenuItem
        '
        Me.TabellaTipologieToolStripMenuItem.Name = "TabellaTipologieToolStripMenuItem"
        Me.TabellaTipologieToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.TabellaTipologieToolStripMenuItem.Text = "Tabella Tipologie"
        '
        'AggiornaTipologieMeseToolStripMenuItem
        '
        Me.AggiornaTipologieMeseToolStripMenuItem.Name = "AggiornaTipologieMeseToolStripMenuItem"
        Me.AggiornaTipologieMeseToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.AggiornaTipologieMeseToolStripMenuItem.Text = "Aggiorna Tipologie Mese"
        '
        'DipendentiMenu
        '
        Me.DipendentiMenu.AutoSize = False
        Me.DipendentiMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiDipendenteAMeseToolStripMenuItem, Me.RimuoviDipendenteDaMeseToolStripMenuItem})
        Me.DipendentiMenu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DipendentiMenu.ForeColor = System.Drawing.Color.Black
        Me.DipendentiMenu.Image = CType(resources.GetObject("DipendentiMenu.Image"), System.Drawing.Image)
        Me.DipendentiMenu.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DipendentiMenu.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DipendentiMenu.Name = "DipendentiMenu"
        Me.DipendentiMenu.Size = New System.Drawing.Size(80, 50)
        Me.DipendentiMenu.Text = "Dipendenti"
        Me.DipendentiMenu.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DipendentiMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AggiungiDipendenteAMeseToolStripMenuItem
        '
        Me.AggiungiDipendenteAMeseToolStripMenuItem.Name = "AggiungiDipendenteAMeseToolStripMenuItem"
        Me.AggiungiDipendenteAMeseToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.AggiungiDipendenteAMeseToolStripMenuItem.Text = "Aggiungi dipendente a mese"
        '
        'RimuoviDipendenteDaMeseToolStripMenuItem
        '
        Me.RimuoviDipendenteDaMeseToolStripMenuItem.Name = "RimuoviDipendenteDaMeseToolStripMenuItem"
        Me.RimuoviDipendenteDaMeseToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.RimuoviDipendenteDaMeseToolStripMenuItem.Text = "Rimuovi dipendente da mese"
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1266, 6)
        Me.ProgressBarMenu.TabIndex = 280
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(857, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(345, 43)
        Me.LabelMenuTitolo.TabIndex = 295
        Me.LabelMenuTitolo.Text = "» diario presenze ..."
        '
        'F_DiarioPresenze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_DiarioPresenze"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Diario Presenze"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.GrigliaRiepilogoTMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.GrigliaRiepilogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CreaSalvaMese As System.Windows.Forms.Button
    Friend WithEvents Mese As System.Windows.Forms.ComboBox
    Friend WithEvents Anno As System.Windows.Forms.ComboBox
    Friend WithEvents MeseCorrente As System.Windows.Forms.Button
    Friend WithEvents TimerProgressBar As System.Windows.Forms.Timer
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CancellaMese As System.Windows.Forms.Button
    Friend WithEvents GrigliaRiepilogo As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelAnno As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ColoreDomenica As System.Windows.Forms.TextBox
    Friend WithEvents ColoreSabato As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipologieMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DipendentiMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents TabellaTipologieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiornaTipologieMeseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiungiDipendenteAMeseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RimuoviDipendenteDaMeseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrigliaRiepilogoTMP As System.Windows.Forms.DataGridView
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
