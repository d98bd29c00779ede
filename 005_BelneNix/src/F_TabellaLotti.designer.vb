<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_TabellaLotti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_TabellaLotti))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ResetCampiRicerca = New System.Windows.Forms.Button()
        Me.ScadenzaLottoRic = New System.Windows.Forms.TextBox()
        Me.CercaLotto = New System.Windows.Forms.Button()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.NumeroLottoRic = New System.Windows.Forms.TextBox()
        Me.IndiceSelezione = New System.Windows.Forms.TextBox()
        Me.NumeroLotto = New System.Windows.Forms.TextBox()
        Me.Attivo = New System.Windows.Forms.CheckBox()
        Me.ScadenzaLotto = New System.Windows.Forms.TextBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.OrdinamentoDecrescente = New System.Windows.Forms.CheckBox()
        Me.Scaduti = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.InScadenza = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelGiacenzaLotto = New System.Windows.Forms.Label()
        Me.LabelLotto = New System.Windows.Forms.Label()
        Me.ImmagineBianca = New System.Windows.Forms.PictureBox()
        Me.ImmagineApriDoc = New System.Windows.Forms.Button()
        Me.GrigliaMovimentiLottoTemp = New System.Windows.Forms.DataGridView()
        Me.GrigliaMovimentiLotto = New System.Windows.Forms.DataGridView()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.TimerStampa = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ImmagineBianca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaMovimentiLottoTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaMovimentiLotto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.ResetCampiRicerca)
        Me.GroupBox4.Controls.Add(Me.ScadenzaLottoRic)
        Me.GroupBox4.Controls.Add(Me.CercaLotto)
        Me.GroupBox4.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox4.Controls.Add(Me.NumeroLottoRic)
        Me.GroupBox4.Controls.Add(Me.IndiceSelezione)
        Me.GroupBox4.Controls.Add(Me.NumeroLotto)
        Me.GroupBox4.Controls.Add(Me.Attivo)
        Me.GroupBox4.Controls.Add(Me.ScadenzaLotto)
        Me.GroupBox4.Controls.Add(Me.Griglia)
        Me.GroupBox4.Controls.Add(Me.GroupBox3)
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(359, 638)
        Me.GroupBox4.TabIndex = 266
        Me.GroupBox4.TabStop = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(2, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(355, 16)
        Me.Label14.TabIndex = 275
        Me.Label14.Text = "Elenco Lotti"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ResetCampiRicerca
        '
        Me.ResetCampiRicerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiRicerca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiRicerca.ForeColor = System.Drawing.Color.Black
        Me.ResetCampiRicerca.Image = CType(resources.GetObject("ResetCampiRicerca.Image"), System.Drawing.Image)
        Me.ResetCampiRicerca.Location = New System.Drawing.Point(320, 25)
        Me.ResetCampiRicerca.Name = "ResetCampiRicerca"
        Me.ResetCampiRicerca.Size = New System.Drawing.Size(38, 23)
        Me.ResetCampiRicerca.TabIndex = 271
        Me.ResetCampiRicerca.TabStop = False
        Me.ResetCampiRicerca.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ResetCampiRicerca.UseVisualStyleBackColor = True
        '
        'ScadenzaLottoRic
        '
        Me.ScadenzaLottoRic.BackColor = System.Drawing.SystemColors.Info
        Me.ScadenzaLottoRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScadenzaLottoRic.Location = New System.Drawing.Point(121, 26)
        Me.ScadenzaLottoRic.MaxLength = 255
        Me.ScadenzaLottoRic.Name = "ScadenzaLottoRic"
        Me.ScadenzaLottoRic.Size = New System.Drawing.Size(75, 21)
        Me.ScadenzaLottoRic.TabIndex = 147
        '
        'CercaLotto
        '
        Me.CercaLotto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaLotto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaLotto.ForeColor = System.Drawing.Color.Black
        Me.CercaLotto.Image = CType(resources.GetObject("CercaLotto.Image"), System.Drawing.Image)
        Me.CercaLotto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CercaLotto.Location = New System.Drawing.Point(196, 25)
        Me.CercaLotto.Name = "CercaLotto"
        Me.CercaLotto.Size = New System.Drawing.Size(125, 23)
        Me.CercaLotto.TabIndex = 146
        Me.CercaLotto.TabStop = False
        Me.CercaLotto.Text = "« Cerca lotto"
        Me.CercaLotto.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CercaLotto.UseVisualStyleBackColor = True
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(83, 88)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 144
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'NumeroLottoRic
        '
        Me.NumeroLottoRic.BackColor = System.Drawing.SystemColors.Info
        Me.NumeroLottoRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroLottoRic.Location = New System.Drawing.Point(2, 26)
        Me.NumeroLottoRic.MaxLength = 255
        Me.NumeroLottoRic.Name = "NumeroLottoRic"
        Me.NumeroLottoRic.Size = New System.Drawing.Size(117, 21)
        Me.NumeroLottoRic.TabIndex = 1
        '
        'IndiceSelezione
        '
        Me.IndiceSelezione.BackColor = System.Drawing.Color.White
        Me.IndiceSelezione.Location = New System.Drawing.Point(5, 148)
        Me.IndiceSelezione.Name = "IndiceSelezione"
        Me.IndiceSelezione.Size = New System.Drawing.Size(90, 21)
        Me.IndiceSelezione.TabIndex = 15
        Me.IndiceSelezione.Visible = False
        '
        'NumeroLotto
        '
        Me.NumeroLotto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroLotto.Location = New System.Drawing.Point(5, 175)
        Me.NumeroLotto.MaxLength = 255
        Me.NumeroLotto.Name = "NumeroLotto"
        Me.NumeroLotto.Size = New System.Drawing.Size(114, 21)
        Me.NumeroLotto.TabIndex = 0
        Me.NumeroLotto.Visible = False
        '
        'Attivo
        '
        Me.Attivo.BackColor = System.Drawing.SystemColors.Control
        Me.Attivo.Checked = True
        Me.Attivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Attivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Attivo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Attivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Attivo.Location = New System.Drawing.Point(204, 177)
        Me.Attivo.Name = "Attivo"
        Me.Attivo.Size = New System.Drawing.Size(55, 18)
        Me.Attivo.TabIndex = 3
        Me.Attivo.TabStop = False
        Me.Attivo.Text = "Attivo"
        Me.Attivo.UseCompatibleTextRendering = True
        Me.Attivo.UseVisualStyleBackColor = False
        Me.Attivo.Visible = False
        '
        'ScadenzaLotto
        '
        Me.ScadenzaLotto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScadenzaLotto.Location = New System.Drawing.Point(121, 175)
        Me.ScadenzaLotto.MaxLength = 255
        Me.ScadenzaLotto.Name = "ScadenzaLotto"
        Me.ScadenzaLotto.Size = New System.Drawing.Size(75, 21)
        Me.ScadenzaLotto.TabIndex = 3
        Me.ScadenzaLotto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ScadenzaLotto.Visible = False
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle3
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 48)
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(355, 542)
        Me.Griglia.TabIndex = 1
        Me.Griglia.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.OrdinamentoDecrescente)
        Me.GroupBox3.Controls.Add(Me.Scaduti)
        Me.GroupBox3.Location = New System.Drawing.Point(201, 585)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(156, 51)
        Me.GroupBox3.TabIndex = 274
        Me.GroupBox3.TabStop = False
        '
        'OrdinamentoDecrescente
        '
        Me.OrdinamentoDecrescente.AutoSize = True
        Me.OrdinamentoDecrescente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdinamentoDecrescente.ForeColor = System.Drawing.Color.Black
        Me.OrdinamentoDecrescente.Location = New System.Drawing.Point(7, 29)
        Me.OrdinamentoDecrescente.Name = "OrdinamentoDecrescente"
        Me.OrdinamentoDecrescente.Size = New System.Drawing.Size(125, 19)
        Me.OrdinamentoDecrescente.TabIndex = 273
        Me.OrdinamentoDecrescente.Text = "Ord. decrescente"
        Me.OrdinamentoDecrescente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.OrdinamentoDecrescente.UseVisualStyleBackColor = True
        '
        'Scaduti
        '
        Me.Scaduti.AutoSize = True
        Me.Scaduti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Scaduti.ForeColor = System.Drawing.Color.Black
        Me.Scaduti.Location = New System.Drawing.Point(7, 11)
        Me.Scaduti.Name = "Scaduti"
        Me.Scaduti.Size = New System.Drawing.Size(128, 19)
        Me.Scaduti.TabIndex = 272
        Me.Scaduti.Text = "Visualizza scaduti"
        Me.Scaduti.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Scaduti.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.InScadenza)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 585)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(196, 51)
        Me.GroupBox2.TabIndex = 273
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGray
        Me.Label3.Location = New System.Drawing.Point(26, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 14)
        Me.Label3.TabIndex = 273
        Me.Label3.Text = "tra il xxx e il xxx"
        '
        'InScadenza
        '
        Me.InScadenza.AutoSize = True
        Me.InScadenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InScadenza.ForeColor = System.Drawing.Color.Black
        Me.InScadenza.Location = New System.Drawing.Point(7, 11)
        Me.InScadenza.Name = "InScadenza"
        Me.InScadenza.Size = New System.Drawing.Size(154, 19)
        Me.InScadenza.TabIndex = 272
        Me.InScadenza.Text = "Visualizza in scadenza"
        Me.InScadenza.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.InScadenza.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.LabelGiacenzaLotto)
        Me.GroupBox1.Controls.Add(Me.LabelLotto)
        Me.GroupBox1.Controls.Add(Me.ImmagineBianca)
        Me.GroupBox1.Controls.Add(Me.ImmagineApriDoc)
        Me.GroupBox1.Controls.Add(Me.GrigliaMovimentiLottoTemp)
        Me.GroupBox1.Controls.Add(Me.GrigliaMovimentiLotto)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(368, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(646, 638)
        Me.GroupBox1.TabIndex = 145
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
        Me.Label2.Size = New System.Drawing.Size(642, 16)
        Me.Label2.TabIndex = 276
        Me.Label2.Text = "Dettagli Lotto Selezionato"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(487, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 14)
        Me.Label1.TabIndex = 272
        Me.Label1.Text = "Disponibilità:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelGiacenzaLotto
        '
        Me.LabelGiacenzaLotto.BackColor = System.Drawing.Color.Transparent
        Me.LabelGiacenzaLotto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGiacenzaLotto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelGiacenzaLotto.Location = New System.Drawing.Point(566, 32)
        Me.LabelGiacenzaLotto.Name = "LabelGiacenzaLotto"
        Me.LabelGiacenzaLotto.Size = New System.Drawing.Size(72, 14)
        Me.LabelGiacenzaLotto.TabIndex = 271
        Me.LabelGiacenzaLotto.Text = "..."
        Me.LabelGiacenzaLotto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelLotto
        '
        Me.LabelLotto.BackColor = System.Drawing.Color.Transparent
        Me.LabelLotto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelLotto.Location = New System.Drawing.Point(6, 32)
        Me.LabelLotto.MaximumSize = New System.Drawing.Size(475, 14)
        Me.LabelLotto.Name = "LabelLotto"
        Me.LabelLotto.Size = New System.Drawing.Size(475, 14)
        Me.LabelLotto.TabIndex = 270
        Me.LabelLotto.Text = "..."
        Me.LabelLotto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImmagineBianca
        '
        Me.ImmagineBianca.Image = CType(resources.GetObject("ImmagineBianca.Image"), System.Drawing.Image)
        Me.ImmagineBianca.Location = New System.Drawing.Point(566, 90)
        Me.ImmagineBianca.Name = "ImmagineBianca"
        Me.ImmagineBianca.Size = New System.Drawing.Size(51, 27)
        Me.ImmagineBianca.TabIndex = 268
        Me.ImmagineBianca.TabStop = False
        Me.ImmagineBianca.Visible = False
        '
        'ImmagineApriDoc
        '
        Me.ImmagineApriDoc.Image = CType(resources.GetObject("ImmagineApriDoc.Image"), System.Drawing.Image)
        Me.ImmagineApriDoc.Location = New System.Drawing.Point(528, 90)
        Me.ImmagineApriDoc.Name = "ImmagineApriDoc"
        Me.ImmagineApriDoc.Size = New System.Drawing.Size(33, 27)
        Me.ImmagineApriDoc.TabIndex = 267
        Me.ImmagineApriDoc.UseVisualStyleBackColor = True
        Me.ImmagineApriDoc.Visible = False
        '
        'GrigliaMovimentiLottoTemp
        '
        Me.GrigliaMovimentiLottoTemp.AllowUserToAddRows = False
        Me.GrigliaMovimentiLottoTemp.AllowUserToDeleteRows = False
        Me.GrigliaMovimentiLottoTemp.AllowUserToResizeColumns = False
        Me.GrigliaMovimentiLottoTemp.AllowUserToResizeRows = False
        Me.GrigliaMovimentiLottoTemp.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaMovimentiLottoTemp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaMovimentiLottoTemp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaMovimentiLottoTemp.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaMovimentiLottoTemp.Location = New System.Drawing.Point(45, 303)
        Me.GrigliaMovimentiLottoTemp.Name = "GrigliaMovimentiLottoTemp"
        Me.GrigliaMovimentiLottoTemp.RowHeadersVisible = False
        Me.GrigliaMovimentiLottoTemp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaMovimentiLottoTemp.Size = New System.Drawing.Size(531, 209)
        Me.GrigliaMovimentiLottoTemp.TabIndex = 3
        Me.GrigliaMovimentiLottoTemp.TabStop = False
        Me.GrigliaMovimentiLottoTemp.Visible = False
        '
        'GrigliaMovimentiLotto
        '
        Me.GrigliaMovimentiLotto.AllowUserToAddRows = False
        Me.GrigliaMovimentiLotto.AllowUserToDeleteRows = False
        Me.GrigliaMovimentiLotto.AllowUserToResizeColumns = False
        Me.GrigliaMovimentiLotto.AllowUserToResizeRows = False
        Me.GrigliaMovimentiLotto.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaMovimentiLotto.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaMovimentiLotto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaMovimentiLotto.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaMovimentiLotto.DefaultCellStyle = DataGridViewCellStyle4
        Me.GrigliaMovimentiLotto.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaMovimentiLotto.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaMovimentiLotto.Location = New System.Drawing.Point(2, 52)
        Me.GrigliaMovimentiLotto.Name = "GrigliaMovimentiLotto"
        Me.GrigliaMovimentiLotto.RowHeadersVisible = False
        Me.GrigliaMovimentiLotto.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaMovimentiLotto.Size = New System.Drawing.Size(642, 583)
        Me.GrigliaMovimentiLotto.TabIndex = 2
        Me.GrigliaMovimentiLotto.TabStop = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Stampa})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1018, 50)
        Me.MenuStrip2.TabIndex = 307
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
        'Stampa
        '
        Me.Stampa.AutoSize = False
        Me.Stampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stampa.ForeColor = System.Drawing.Color.Black
        Me.Stampa.Image = CType(resources.GetObject("Stampa.Image"), System.Drawing.Image)
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Stampa.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(60, 50)
        Me.Stampa.Text = "Stampa"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Stampa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(686, 2)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(267, 43)
        Me.LabelMenuTitolo.TabIndex = 308
        Me.LabelMenuTitolo.Text = "» tabella lotti ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 309
        '
        'TimerStampa
        '
        Me.TimerStampa.Interval = 1000
        '
        'F_TabellaLotti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1018, 696)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "F_TabellaLotti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabella Lotti"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ImmagineBianca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaMovimentiLottoTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaMovimentiLotto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents IndiceSelezione As System.Windows.Forms.TextBox
    Friend WithEvents NumeroLotto As System.Windows.Forms.TextBox
    Friend WithEvents Attivo As System.Windows.Forms.CheckBox
    Friend WithEvents ScadenzaLotto As System.Windows.Forms.TextBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents GrigliaMovimentiLotto As System.Windows.Forms.DataGridView
    Friend WithEvents GrigliaMovimentiLottoTemp As System.Windows.Forms.DataGridView
    Friend WithEvents ImmagineBianca As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineApriDoc As System.Windows.Forms.Button
    Friend WithEvents LabelGiacenzaLotto As System.Windows.Forms.Label
    Friend WithEvents LabelLotto As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CercaLotto As System.Windows.Forms.Button
    Friend WithEvents NumeroLottoRic As System.Windows.Forms.TextBox
    Friend WithEvents ScadenzaLottoRic As System.Windows.Forms.TextBox
    Friend WithEvents ResetCampiRicerca As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Scaduti As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents InScadenza As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TimerStampa As System.Windows.Forms.Timer
    Friend WithEvents OrdinamentoDecrescente As System.Windows.Forms.CheckBox
End Class
