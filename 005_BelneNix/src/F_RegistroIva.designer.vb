Partial Class F_RegistroIva
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_RegistroIva))
        Me.Mese = New System.Windows.Forms.ComboBox()
        Me.GroupBoxCalcoli = New System.Windows.Forms.GroupBox()
        Me.LabelCalcoli = New System.Windows.Forms.Label()
        Me.RiportaDebitoInPeriodoSuccessivo = New System.Windows.Forms.Button()
        Me.RiportaCreditoInPeriodoSuccessivo = New System.Windows.Forms.Button()
        Me.IvaDaVersareADebito = New System.Windows.Forms.Label()
        Me.IvaDaVersareACredito = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Anno = New System.Windows.Forms.ComboBox()
        Me.LabelMaggiorazione3 = New System.Windows.Forms.Label()
        Me.Maggiorazione = New System.Windows.Forms.TextBox()
        Me.LabelMaggiorazione = New System.Windows.Forms.Label()
        Me.SaldoPrecedenteADebito = New System.Windows.Forms.TextBox()
        Me.SaldoPrecedenteACredito = New System.Windows.Forms.TextBox()
        Me.AccontoGiaVersato = New System.Windows.Forms.TextBox()
        Me.LabelSaldoPrecedente = New System.Windows.Forms.Label()
        Me.LabelAccontoVersato = New System.Windows.Forms.Label()
        Me.IvaACredito = New System.Windows.Forms.Label()
        Me.IvaADebito = New System.Windows.Forms.Label()
        Me.LabelADebito = New System.Windows.Forms.Label()
        Me.GroupBoxTrimestre = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Trimestre = New System.Windows.Forms.ComboBox()
        Me.Annuale = New System.Windows.Forms.RadioButton()
        Me.Trimestrale = New System.Windows.Forms.RadioButton()
        Me.Mensile = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GrigliaTotali = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.ImmagineApriDoc = New System.Windows.Forms.Button()
        Me.ImmagineBianca = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OrdinamentoDecrescente = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.OrdinamentoCrescente = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiquidazioneIvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroIvaVenditeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroIvaAcquistiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroIvaCorrispettiviToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RiallineaSituazioneIvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBoxMese = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LabelACredito = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CreditiDebitiPeriodiPrecedenti = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCalcoli.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxTrimestre.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.GrigliaTotali, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineBianca, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBoxMese.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.SuspendLayout()
        '
        'Mese
        '
        Me.Mese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mese.FormattingEnabled = True
        Me.Mese.IntegralHeight = False
        Me.Mese.Items.AddRange(New Object() {"Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.Mese.Location = New System.Drawing.Point(2, 26)
        Me.Mese.Name = "Mese"
        Me.Mese.Size = New System.Drawing.Size(210, 23)
        Me.Mese.TabIndex = 0
        Me.Mese.TabStop = False
        '
        'GroupBoxCalcoli
        '
        Me.GroupBoxCalcoli.Controls.Add(Me.LabelCalcoli)
        Me.GroupBoxCalcoli.Controls.Add(Me.RiportaDebitoInPeriodoSuccessivo)
        Me.GroupBoxCalcoli.Controls.Add(Me.RiportaCreditoInPeriodoSuccessivo)
        Me.GroupBoxCalcoli.Controls.Add(Me.IvaDaVersareADebito)
        Me.GroupBoxCalcoli.Controls.Add(Me.IvaDaVersareACredito)
        Me.GroupBoxCalcoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCalcoli.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxCalcoli.Location = New System.Drawing.Point(4, 380)
        Me.GroupBoxCalcoli.Name = "GroupBoxCalcoli"
        Me.GroupBoxCalcoli.Size = New System.Drawing.Size(214, 121)
        Me.GroupBoxCalcoli.TabIndex = 8
        Me.GroupBoxCalcoli.TabStop = False
        '
        'LabelCalcoli
        '
        Me.LabelCalcoli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCalcoli.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelCalcoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCalcoli.ForeColor = System.Drawing.Color.Gray
        Me.LabelCalcoli.Location = New System.Drawing.Point(2, 9)
        Me.LabelCalcoli.Name = "LabelCalcoli"
        Me.LabelCalcoli.Size = New System.Drawing.Size(210, 16)
        Me.LabelCalcoli.TabIndex = 555
        Me.LabelCalcoli.Text = "Calcoli"
        Me.LabelCalcoli.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RiportaDebitoInPeriodoSuccessivo
        '
        Me.RiportaDebitoInPeriodoSuccessivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RiportaDebitoInPeriodoSuccessivo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiportaDebitoInPeriodoSuccessivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RiportaDebitoInPeriodoSuccessivo.Location = New System.Drawing.Point(6, 53)
        Me.RiportaDebitoInPeriodoSuccessivo.Name = "RiportaDebitoInPeriodoSuccessivo"
        Me.RiportaDebitoInPeriodoSuccessivo.Size = New System.Drawing.Size(202, 62)
        Me.RiportaDebitoInPeriodoSuccessivo.TabIndex = 12
        Me.RiportaDebitoInPeriodoSuccessivo.Text = "Riporta iva a debito nel periodo successivo ..."
        Me.RiportaDebitoInPeriodoSuccessivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RiportaDebitoInPeriodoSuccessivo.UseVisualStyleBackColor = True
        '
        'RiportaCreditoInPeriodoSuccessivo
        '
        Me.RiportaCreditoInPeriodoSuccessivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RiportaCreditoInPeriodoSuccessivo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.RiportaCreditoInPeriodoSuccessivo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RiportaCreditoInPeriodoSuccessivo.Location = New System.Drawing.Point(6, 53)
        Me.RiportaCreditoInPeriodoSuccessivo.Name = "RiportaCreditoInPeriodoSuccessivo"
        Me.RiportaCreditoInPeriodoSuccessivo.Size = New System.Drawing.Size(202, 62)
        Me.RiportaCreditoInPeriodoSuccessivo.TabIndex = 7
        Me.RiportaCreditoInPeriodoSuccessivo.Text = "Riporta iva in credito nel periodo successivo ..."
        Me.RiportaCreditoInPeriodoSuccessivo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RiportaCreditoInPeriodoSuccessivo.UseVisualStyleBackColor = True
        '
        'IvaDaVersareADebito
        '
        Me.IvaDaVersareADebito.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaDaVersareADebito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.IvaDaVersareADebito.Location = New System.Drawing.Point(6, 29)
        Me.IvaDaVersareADebito.Name = "IvaDaVersareADebito"
        Me.IvaDaVersareADebito.Size = New System.Drawing.Size(199, 21)
        Me.IvaDaVersareADebito.TabIndex = 10
        Me.IvaDaVersareADebito.Text = "..."
        Me.IvaDaVersareADebito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IvaDaVersareACredito
        '
        Me.IvaDaVersareACredito.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaDaVersareACredito.ForeColor = System.Drawing.Color.Green
        Me.IvaDaVersareACredito.Location = New System.Drawing.Point(6, 29)
        Me.IvaDaVersareACredito.Name = "IvaDaVersareACredito"
        Me.IvaDaVersareACredito.Size = New System.Drawing.Size(199, 21)
        Me.IvaDaVersareACredito.TabIndex = 11
        Me.IvaDaVersareACredito.Text = "..."
        Me.IvaDaVersareACredito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Anno)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 120)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(214, 52)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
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
        Me.Label7.Size = New System.Drawing.Size(210, 16)
        Me.Label7.TabIndex = 552
        Me.Label7.Text = "Anno"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Anno
        '
        Me.Anno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Anno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anno.FormattingEnabled = True
        Me.Anno.IntegralHeight = False
        Me.Anno.Location = New System.Drawing.Point(2, 26)
        Me.Anno.Name = "Anno"
        Me.Anno.Size = New System.Drawing.Size(210, 23)
        Me.Anno.TabIndex = 1
        Me.Anno.TabStop = False
        '
        'LabelMaggiorazione3
        '
        Me.LabelMaggiorazione3.AutoSize = True
        Me.LabelMaggiorazione3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMaggiorazione3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelMaggiorazione3.Location = New System.Drawing.Point(188, 70)
        Me.LabelMaggiorazione3.Name = "LabelMaggiorazione3"
        Me.LabelMaggiorazione3.Size = New System.Drawing.Size(18, 15)
        Me.LabelMaggiorazione3.TabIndex = 22
        Me.LabelMaggiorazione3.Text = "%"
        '
        'Maggiorazione
        '
        Me.Maggiorazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Maggiorazione.Location = New System.Drawing.Point(135, 68)
        Me.Maggiorazione.Name = "Maggiorazione"
        Me.Maggiorazione.Size = New System.Drawing.Size(51, 21)
        Me.Maggiorazione.TabIndex = 20
        Me.Maggiorazione.TabStop = False
        Me.Maggiorazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelMaggiorazione
        '
        Me.LabelMaggiorazione.AutoSize = True
        Me.LabelMaggiorazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMaggiorazione.Location = New System.Drawing.Point(6, 69)
        Me.LabelMaggiorazione.Name = "LabelMaggiorazione"
        Me.LabelMaggiorazione.Size = New System.Drawing.Size(87, 15)
        Me.LabelMaggiorazione.TabIndex = 19
        Me.LabelMaggiorazione.Text = "Maggiorazione"
        '
        'SaldoPrecedenteADebito
        '
        Me.SaldoPrecedenteADebito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaldoPrecedenteADebito.Location = New System.Drawing.Point(135, 46)
        Me.SaldoPrecedenteADebito.Name = "SaldoPrecedenteADebito"
        Me.SaldoPrecedenteADebito.Size = New System.Drawing.Size(73, 21)
        Me.SaldoPrecedenteADebito.TabIndex = 15
        Me.SaldoPrecedenteADebito.TabStop = False
        Me.SaldoPrecedenteADebito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SaldoPrecedenteACredito
        '
        Me.SaldoPrecedenteACredito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaldoPrecedenteACredito.Location = New System.Drawing.Point(135, 75)
        Me.SaldoPrecedenteACredito.Name = "SaldoPrecedenteACredito"
        Me.SaldoPrecedenteACredito.Size = New System.Drawing.Size(73, 21)
        Me.SaldoPrecedenteACredito.TabIndex = 14
        Me.SaldoPrecedenteACredito.TabStop = False
        Me.SaldoPrecedenteACredito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AccontoGiaVersato
        '
        Me.AccontoGiaVersato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccontoGiaVersato.Location = New System.Drawing.Point(135, 53)
        Me.AccontoGiaVersato.Name = "AccontoGiaVersato"
        Me.AccontoGiaVersato.Size = New System.Drawing.Size(73, 21)
        Me.AccontoGiaVersato.TabIndex = 12
        Me.AccontoGiaVersato.TabStop = False
        Me.AccontoGiaVersato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelSaldoPrecedente
        '
        Me.LabelSaldoPrecedente.AutoSize = True
        Me.LabelSaldoPrecedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSaldoPrecedente.Location = New System.Drawing.Point(6, 49)
        Me.LabelSaldoPrecedente.Name = "LabelSaldoPrecedente"
        Me.LabelSaldoPrecedente.Size = New System.Drawing.Size(115, 15)
        Me.LabelSaldoPrecedente.TabIndex = 6
        Me.LabelSaldoPrecedente.Text = "Periodo precedente"
        '
        'LabelAccontoVersato
        '
        Me.LabelAccontoVersato.AutoSize = True
        Me.LabelAccontoVersato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAccontoVersato.Location = New System.Drawing.Point(6, 56)
        Me.LabelAccontoVersato.Name = "LabelAccontoVersato"
        Me.LabelAccontoVersato.Size = New System.Drawing.Size(113, 15)
        Me.LabelAccontoVersato.TabIndex = 5
        Me.LabelAccontoVersato.Text = "Acconto già versato"
        '
        'IvaACredito
        '
        Me.IvaACredito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaACredito.Location = New System.Drawing.Point(126, 28)
        Me.IvaACredito.Name = "IvaACredito"
        Me.IvaACredito.Size = New System.Drawing.Size(83, 15)
        Me.IvaACredito.TabIndex = 3
        Me.IvaACredito.Text = "..."
        Me.IvaACredito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IvaADebito
        '
        Me.IvaADebito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaADebito.Location = New System.Drawing.Point(126, 28)
        Me.IvaADebito.Name = "IvaADebito"
        Me.IvaADebito.Size = New System.Drawing.Size(83, 15)
        Me.IvaADebito.TabIndex = 2
        Me.IvaADebito.Text = "..."
        Me.IvaADebito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelADebito
        '
        Me.LabelADebito.AutoSize = True
        Me.LabelADebito.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelADebito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelADebito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelADebito.Location = New System.Drawing.Point(5, 9)
        Me.LabelADebito.Name = "LabelADebito"
        Me.LabelADebito.Size = New System.Drawing.Size(66, 15)
        Me.LabelADebito.TabIndex = 0
        Me.LabelADebito.Text = """A Debito"""
        '
        'GroupBoxTrimestre
        '
        Me.GroupBoxTrimestre.Controls.Add(Me.Label10)
        Me.GroupBoxTrimestre.Controls.Add(Me.Trimestre)
        Me.GroupBoxTrimestre.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTrimestre.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxTrimestre.Location = New System.Drawing.Point(4, 167)
        Me.GroupBoxTrimestre.Name = "GroupBoxTrimestre"
        Me.GroupBoxTrimestre.Size = New System.Drawing.Size(214, 55)
        Me.GroupBoxTrimestre.TabIndex = 2
        Me.GroupBoxTrimestre.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(3, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(208, 16)
        Me.Label10.TabIndex = 554
        Me.Label10.Text = "Trimestre"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Trimestre
        '
        Me.Trimestre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Trimestre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Trimestre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trimestre.FormattingEnabled = True
        Me.Trimestre.Items.AddRange(New Object() {"1° Trimestre", "2° Trimestre", "3° Trimestre", "4° Trimestre"})
        Me.Trimestre.Location = New System.Drawing.Point(5, 28)
        Me.Trimestre.Name = "Trimestre"
        Me.Trimestre.Size = New System.Drawing.Size(206, 23)
        Me.Trimestre.TabIndex = 0
        Me.Trimestre.TabStop = False
        '
        'Annuale
        '
        Me.Annuale.AutoSize = True
        Me.Annuale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Annuale.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Annuale.ForeColor = System.Drawing.Color.DimGray
        Me.Annuale.Location = New System.Drawing.Point(129, 28)
        Me.Annuale.Name = "Annuale"
        Me.Annuale.Size = New System.Drawing.Size(79, 20)
        Me.Annuale.TabIndex = 4
        Me.Annuale.TabStop = True
        Me.Annuale.Text = "Annuale"
        Me.Annuale.UseVisualStyleBackColor = True
        '
        'Trimestrale
        '
        Me.Trimestrale.AutoSize = True
        Me.Trimestrale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Trimestrale.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trimestrale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Trimestrale.Location = New System.Drawing.Point(6, 28)
        Me.Trimestrale.Name = "Trimestrale"
        Me.Trimestrale.Size = New System.Drawing.Size(97, 20)
        Me.Trimestrale.TabIndex = 3
        Me.Trimestrale.TabStop = True
        Me.Trimestrale.Text = "Trimestrale"
        Me.Trimestrale.UseVisualStyleBackColor = True
        '
        'Mensile
        '
        Me.Mensile.AutoSize = True
        Me.Mensile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mensile.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mensile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Mensile.Location = New System.Drawing.Point(6, 48)
        Me.Mensile.Name = "Mensile"
        Me.Mensile.Size = New System.Drawing.Size(75, 20)
        Me.Mensile.TabIndex = 2
        Me.Mensile.TabStop = True
        Me.Mensile.Text = "Mensile"
        Me.Mensile.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GrigliaTotali)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(4, 218)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(214, 121)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        '
        'GrigliaTotali
        '
        Me.GrigliaTotali.AllowUserToAddRows = False
        Me.GrigliaTotali.AllowUserToDeleteRows = False
        Me.GrigliaTotali.AllowUserToResizeColumns = False
        Me.GrigliaTotali.AllowUserToResizeRows = False
        Me.GrigliaTotali.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaTotali.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaTotali.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaTotali.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GrigliaTotali.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTotali.DefaultCellStyle = DataGridViewCellStyle5
        Me.GrigliaTotali.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTotali.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaTotali.Location = New System.Drawing.Point(2, 27)
        Me.GrigliaTotali.Name = "GrigliaTotali"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaTotali.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaTotali.RowHeadersVisible = False
        Me.GrigliaTotali.RowTemplate.Height = 23
        Me.GrigliaTotali.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTotali.Size = New System.Drawing.Size(210, 91)
        Me.GrigliaTotali.TabIndex = 269
        Me.GrigliaTotali.TabStop = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(2, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(210, 16)
        Me.Label9.TabIndex = 268
        Me.Label9.Text = "Totali"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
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
        Me.Griglia.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle2
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.WhiteSmoke
        Me.Griglia.Location = New System.Drawing.Point(1, 7)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Griglia.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.RowTemplate.Height = 20
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Griglia.Size = New System.Drawing.Size(1035, 619)
        Me.Griglia.TabIndex = 264
        Me.Griglia.TabStop = False
        '
        'ImmagineApriDoc
        '
        Me.ImmagineApriDoc.Image = CType(resources.GetObject("ImmagineApriDoc.Image"), System.Drawing.Image)
        Me.ImmagineApriDoc.Location = New System.Drawing.Point(216, 226)
        Me.ImmagineApriDoc.Name = "ImmagineApriDoc"
        Me.ImmagineApriDoc.Size = New System.Drawing.Size(33, 27)
        Me.ImmagineApriDoc.TabIndex = 265
        Me.ImmagineApriDoc.UseVisualStyleBackColor = True
        Me.ImmagineApriDoc.Visible = False
        '
        'ImmagineBianca
        '
        Me.ImmagineBianca.Image = CType(resources.GetObject("ImmagineBianca.Image"), System.Drawing.Image)
        Me.ImmagineBianca.Location = New System.Drawing.Point(270, 226)
        Me.ImmagineBianca.Name = "ImmagineBianca"
        Me.ImmagineBianca.Size = New System.Drawing.Size(51, 27)
        Me.ImmagineBianca.TabIndex = 266
        Me.ImmagineBianca.TabStop = False
        Me.ImmagineBianca.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.OrdinamentoDecrescente)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.OrdinamentoCrescente)
        Me.GroupBox7.Location = New System.Drawing.Point(4, 499)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(214, 52)
        Me.GroupBox7.TabIndex = 267
        Me.GroupBox7.TabStop = False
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
        Me.Label1.Size = New System.Drawing.Size(210, 16)
        Me.Label1.TabIndex = 269
        Me.Label1.Text = "Ordinamento"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OrdinamentoDecrescente
        '
        Me.OrdinamentoDecrescente.AutoSize = True
        Me.OrdinamentoDecrescente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdinamentoDecrescente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinamentoDecrescente.Location = New System.Drawing.Point(112, 28)
        Me.OrdinamentoDecrescente.Name = "OrdinamentoDecrescente"
        Me.OrdinamentoDecrescente.Size = New System.Drawing.Size(95, 19)
        Me.OrdinamentoDecrescente.TabIndex = 9
        Me.OrdinamentoDecrescente.Text = "Decrescente"
        Me.OrdinamentoDecrescente.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(91, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 15)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "/"
        '
        'OrdinamentoCrescente
        '
        Me.OrdinamentoCrescente.AutoSize = True
        Me.OrdinamentoCrescente.Checked = True
        Me.OrdinamentoCrescente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdinamentoCrescente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinamentoCrescente.Location = New System.Drawing.Point(7, 28)
        Me.OrdinamentoCrescente.Name = "OrdinamentoCrescente"
        Me.OrdinamentoCrescente.Size = New System.Drawing.Size(82, 19)
        Me.OrdinamentoCrescente.TabIndex = 7
        Me.OrdinamentoCrescente.TabStop = True
        Me.OrdinamentoCrescente.Text = "Crescente"
        Me.OrdinamentoCrescente.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(221, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1038, 28)
        Me.Label4.TabIndex = 268
        Me.Label4.Text = "Attendere, caricamento dati in corso ..."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Esporta, Me.Stampa, Me.RiallineaSituazioneIvaToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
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
        Me.Stampa.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LiquidazioneIvaToolStripMenuItem, Me.RegistroIvaVenditeToolStripMenuItem, Me.RegistroIvaAcquistiToolStripMenuItem, Me.RegistroIvaCorrispettiviToolStripMenuItem})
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
        'LiquidazioneIvaToolStripMenuItem
        '
        Me.LiquidazioneIvaToolStripMenuItem.Name = "LiquidazioneIvaToolStripMenuItem"
        Me.LiquidazioneIvaToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.LiquidazioneIvaToolStripMenuItem.Text = "Liquidazione Iva"
        '
        'RegistroIvaVenditeToolStripMenuItem
        '
        Me.RegistroIvaVenditeToolStripMenuItem.Name = "RegistroIvaVenditeToolStripMenuItem"
        Me.RegistroIvaVenditeToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.RegistroIvaVenditeToolStripMenuItem.Text = "Registro Iva Vendite"
        '
        'RegistroIvaAcquistiToolStripMenuItem
        '
        Me.RegistroIvaAcquistiToolStripMenuItem.Name = "RegistroIvaAcquistiToolStripMenuItem"
        Me.RegistroIvaAcquistiToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.RegistroIvaAcquistiToolStripMenuItem.Text = "Registro Iva Acquisti"
        '
        'RegistroIvaCorrispettiviToolStripMenuItem
        '
        Me.RegistroIvaCorrispettiviToolStripMenuItem.Name = "RegistroIvaCorrispettiviToolStripMenuItem"
        Me.RegistroIvaCorrispettiviToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.RegistroIvaCorrispettiviToolStripMenuItem.Text = "Registro Iva Corrispettivi"
        '
        'RiallineaSituazioneIvaToolStripMenuItem
        '
        Me.RiallineaSituazioneIvaToolStripMenuItem.AutoSize = False
        Me.RiallineaSituazioneIvaToolStripMenuItem.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiallineaSituazioneIvaToolStripMenuItem.ForeColor = System.Drawing.Color.Black
        Me.RiallineaSituazioneIvaToolStripMenuItem.Image = CType(resources.GetObject("RiallineaSituazioneIvaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RiallineaSituazioneIvaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RiallineaSituazioneIvaToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RiallineaSituazioneIvaToolStripMenuItem.Name = "RiallineaSituazioneIvaToolStripMenuItem"
        Me.RiallineaSituazioneIvaToolStripMenuItem.Size = New System.Drawing.Size(120, 50)
        Me.RiallineaSituazioneIvaToolStripMenuItem.Text = "Riallinea Situazione"
        Me.RiallineaSituazioneIvaToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RiallineaSituazioneIvaToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(691, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(510, 43)
        Me.LabelMenuTitolo.TabIndex = 299
        Me.LabelMenuTitolo.Text = "» registro e liquidazione iva ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 300
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Annuale)
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.Trimestrale)
        Me.GroupBox8.Controls.Add(Me.Mensile)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(4, 53)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(214, 71)
        Me.GroupBox8.TabIndex = 301
        Me.GroupBox8.TabStop = False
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
        Me.Label11.Size = New System.Drawing.Size(208, 16)
        Me.Label11.TabIndex = 551
        Me.Label11.Text = "Tipo"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxMese
        '
        Me.GroupBoxMese.Controls.Add(Me.Label8)
        Me.GroupBoxMese.Controls.Add(Me.Mese)
        Me.GroupBoxMese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMese.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxMese.Location = New System.Drawing.Point(4, 167)
        Me.GroupBoxMese.Name = "GroupBoxMese"
        Me.GroupBoxMese.Size = New System.Drawing.Size(214, 52)
        Me.GroupBoxMese.TabIndex = 0
        Me.GroupBoxMese.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(2, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(210, 16)
        Me.Label8.TabIndex = 553
        Me.Label8.Text = "Mese"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LabelMaggiorazione)
        Me.GroupBox2.Controls.Add(Me.LabelADebito)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.LabelMaggiorazione3)
        Me.GroupBox2.Controls.Add(Me.IvaADebito)
        Me.GroupBox2.Controls.Add(Me.SaldoPrecedenteADebito)
        Me.GroupBox2.Controls.Add(Me.Maggiorazione)
        Me.GroupBox2.Controls.Add(Me.LabelSaldoPrecedente)
        Me.GroupBox2.Location = New System.Drawing.Point(592, 456)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(214, 106)
        Me.GroupBox2.TabIndex = 302
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Location = New System.Drawing.Point(2, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(210, 16)
        Me.Label12.TabIndex = 554
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LabelACredito)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.SaldoPrecedenteACredito)
        Me.GroupBox4.Controls.Add(Me.IvaACredito)
        Me.GroupBox4.Controls.Add(Me.AccontoGiaVersato)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.LabelAccontoVersato)
        Me.GroupBox4.Location = New System.Drawing.Point(830, 456)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(214, 106)
        Me.GroupBox4.TabIndex = 303
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Visible = False
        '
        'LabelACredito
        '
        Me.LabelACredito.AutoSize = True
        Me.LabelACredito.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelACredito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelACredito.ForeColor = System.Drawing.Color.Green
        Me.LabelACredito.Location = New System.Drawing.Point(4, 8)
        Me.LabelACredito.Name = "LabelACredito"
        Me.LabelACredito.Size = New System.Drawing.Size(71, 15)
        Me.LabelACredito.TabIndex = 0
        Me.LabelACredito.Text = """A Credito"""
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Location = New System.Drawing.Point(2, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(210, 16)
        Me.Label17.TabIndex = 554
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 15)
        Me.Label18.TabIndex = 6
        Me.Label18.Text = "Periodo precedente"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.ImmagineApriDoc)
        Me.GroupBox9.Controls.Add(Me.ImmagineBianca)
        Me.GroupBox9.Controls.Add(Me.Griglia)
        Me.GroupBox9.Location = New System.Drawing.Point(222, 54)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(1037, 628)
        Me.GroupBox9.TabIndex = 305
        Me.GroupBox9.TabStop = False
        '
        'CreditiDebitiPeriodiPrecedenti
        '
        Me.CreditiDebitiPeriodiPrecedenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreditiDebitiPeriodiPrecedenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreditiDebitiPeriodiPrecedenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CreditiDebitiPeriodiPrecedenti.Location = New System.Drawing.Point(3, 342)
        Me.CreditiDebitiPeriodiPrecedenti.Name = "CreditiDebitiPeriodiPrecedenti"
        Me.CreditiDebitiPeriodiPrecedenti.Size = New System.Drawing.Size(216, 40)
        Me.CreditiDebitiPeriodiPrecedenti.TabIndex = 559
        Me.CreditiDebitiPeriodiPrecedenti.Text = "Crediti / Debiti (periodi precedenti)"
        Me.CreditiDebitiPeriodiPrecedenti.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Location = New System.Drawing.Point(4, 548)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(214, 134)
        Me.GroupBox10.TabIndex = 560
        Me.GroupBox10.TabStop = False
        '
        'F_RegistroIva
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.CreditiDebitiPeriodiPrecedenti)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBoxMese)
        Me.Controls.Add(Me.GroupBoxTrimestre)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBoxCalcoli)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox10)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_RegistroIva"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registro / Liquidazione Iva"
        Me.GroupBoxCalcoli.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBoxTrimestre.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.GrigliaTotali, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineBianca, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBoxMese.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
