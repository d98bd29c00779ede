<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_SaldaPiuScadenze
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SaldaPiuScadenze))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabelImportoDaSaldare = New System.Windows.Forms.Label
        Me.LabelRagioneSociale = New System.Windows.Forms.Label
        Me.LabelCodice = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Commesse = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.Fornitori = New System.Windows.Forms.RadioButton
        Me.Clienti = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.ResetCampiAnagrafica = New System.Windows.Forms.Button
        Me.IndiceAnagrafica = New System.Windows.Forms.ComboBox
        Me.ImportoDaSaldare = New System.Windows.Forms.TextBox
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox
        Me.RagioneSociale = New System.Windows.Forms.ComboBox
        Me.ImportoRicevuto = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.SaldaScadenzeInOrdine = New System.Windows.Forms.RadioButton
        Me.SaldaScadenzeSelezionate = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.OrdineDecrescente = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LabelImportoSelezionato = New System.Windows.Forms.Label
        Me.GrigliaScadenze = New System.Windows.Forms.DataGridView
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MetodoDiPagamento = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Conto = New System.Windows.Forms.ComboBox
        Me.CodiceMetodoDiPagamento = New System.Windows.Forms.TextBox
        Me.LabelImportoRicevuto = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.SaldaScadenze = New System.Windows.Forms.Button
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelMenuTitolo = New System.Windows.Forms.Label
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GrigliaScadenze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelImportoDaSaldare)
        Me.GroupBox1.Controls.Add(Me.LabelRagioneSociale)
        Me.GroupBox1.Controls.Add(Me.LabelCodice)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Commesse)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Fornitori)
        Me.GroupBox1.Controls.Add(Me.Clienti)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ResetCampiAnagrafica)
        Me.GroupBox1.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBox1.Controls.Add(Me.ImportoDaSaldare)
        Me.GroupBox1.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBox1.Controls.Add(Me.RagioneSociale)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(369, 98)
        Me.GroupBox1.TabIndex = 264
        Me.GroupBox1.TabStop = False
        '
        'LabelImportoDaSaldare
        '
        Me.LabelImportoDaSaldare.BackColor = System.Drawing.Color.White
        Me.LabelImportoDaSaldare.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.LabelImportoDaSaldare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImportoDaSaldare.ForeColor = System.Drawing.Color.Silver
        Me.LabelImportoDaSaldare.Location = New System.Drawing.Point(259, 75)
        Me.LabelImportoDaSaldare.Name = "LabelImportoDaSaldare"
        Me.LabelImportoDaSaldare.Size = New System.Drawing.Size(106, 18)
        Me.LabelImportoDaSaldare.TabIndex = 271
        Me.LabelImportoDaSaldare.Text = "... da saldare"
        Me.LabelImportoDaSaldare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelRagioneSociale
        '
        Me.LabelRagioneSociale.BackColor = System.Drawing.Color.White
        Me.LabelRagioneSociale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRagioneSociale.ForeColor = System.Drawing.Color.Silver
        Me.LabelRagioneSociale.Location = New System.Drawing.Point(4, 50)
        Me.LabelRagioneSociale.Name = "LabelRagioneSociale"
        Me.LabelRagioneSociale.Size = New System.Drawing.Size(340, 21)
        Me.LabelRagioneSociale.TabIndex = 270
        Me.LabelRagioneSociale.Text = "Ragione Sociale ..."
        Me.LabelRagioneSociale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCodice
        '
        Me.LabelCodice.BackColor = System.Drawing.Color.White
        Me.LabelCodice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodice.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodice.Location = New System.Drawing.Point(4, 27)
        Me.LabelCodice.Name = "LabelCodice"
        Me.LabelCodice.Size = New System.Drawing.Size(85, 19)
        Me.LabelCodice.TabIndex = 269
        Me.LabelCodice.Text = "Codice ..."
        Me.LabelCodice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(260, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 15)
        Me.Label13.TabIndex = 155
        Me.Label13.Text = "/"
        '
        'Commesse
        '
        Me.Commesse.AutoSize = True
        Me.Commesse.BackColor = System.Drawing.Color.White
        Me.Commesse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Commesse.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Commesse.ForeColor = System.Drawing.Color.DimGray
        Me.Commesse.Location = New System.Drawing.Point(274, 27)
        Me.Commesse.Name = "Commesse"
        Me.Commesse.Size = New System.Drawing.Size(91, 19)
        Me.Commesse.TabIndex = 154
        Me.Commesse.Text = "Commesse"
        Me.Commesse.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(179, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(10, 15)
        Me.Label12.TabIndex = 153
        Me.Label12.Text = "/"
        '
        'Fornitori
        '
        Me.Fornitori.AutoSize = True
        Me.Fornitori.BackColor = System.Drawing.Color.White
        Me.Fornitori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Fornitori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fornitori.ForeColor = System.Drawing.Color.DimGray
        Me.Fornitori.Location = New System.Drawing.Point(193, 27)
        Me.Fornitori.Name = "Fornitori"
        Me.Fornitori.Size = New System.Drawing.Size(70, 19)
        Me.Fornitori.TabIndex = 152
        Me.Fornitori.Text = "Fornitori"
        Me.Fornitori.UseVisualStyleBackColor = False
        '
        'Clienti
        '
        Me.Clienti.AutoSize = True
        Me.Clienti.BackColor = System.Drawing.Color.White
        Me.Clienti.Checked = True
        Me.Clienti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Clienti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Clienti.ForeColor = System.Drawing.Color.DimGray
        Me.Clienti.Location = New System.Drawing.Point(121, 27)
        Me.Clienti.Name = "Clienti"
        Me.Clienti.Size = New System.Drawing.Size(60, 19)
        Me.Clienti.TabIndex = 151
        Me.Clienti.TabStop = True
        Me.Clienti.Text = "Clienti"
        Me.Clienti.UseVisualStyleBackColor = False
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
        Me.Label1.Size = New System.Drawing.Size(365, 16)
        Me.Label1.TabIndex = 148
        Me.Label1.Text = "Cliente / Fornitore / Commessa"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ResetCampiAnagrafica
        '
        Me.ResetCampiAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiAnagrafica.Image = CType(resources.GetObject("ResetCampiAnagrafica.Image"), System.Drawing.Image)
        Me.ResetCampiAnagrafica.Location = New System.Drawing.Point(90, 25)
        Me.ResetCampiAnagrafica.Name = "ResetCampiAnagrafica"
        Me.ResetCampiAnagrafica.Size = New System.Drawing.Size(24, 23)
        Me.ResetCampiAnagrafica.TabIndex = 134
        Me.ResetCampiAnagrafica.TabStop = False
        Me.ResetCampiAnagrafica.UseVisualStyleBackColor = True
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(171, 71)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.IndiceAnagrafica.TabIndex = 125
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'ImportoDaSaldare
        '
        Me.ImportoDaSaldare.BackColor = System.Drawing.Color.White
        Me.ImportoDaSaldare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportoDaSaldare.Location = New System.Drawing.Point(257, 74)
        Me.ImportoDaSaldare.Name = "ImportoDaSaldare"
        Me.ImportoDaSaldare.ReadOnly = True
        Me.ImportoDaSaldare.Size = New System.Drawing.Size(110, 21)
        Me.ImportoDaSaldare.TabIndex = 149
        Me.ImportoDaSaldare.TabStop = False
        Me.ImportoDaSaldare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.CodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(2, 26)
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(88, 21)
        Me.CodiceAnagrafica.TabIndex = 1
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.Color.White
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.ItemHeight = 15
        Me.RagioneSociale.Location = New System.Drawing.Point(2, 49)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(365, 23)
        Me.RagioneSociale.TabIndex = 2
        '
        'ImportoRicevuto
        '
        Me.ImportoRicevuto.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.ImportoRicevuto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportoRicevuto.Location = New System.Drawing.Point(2, 74)
        Me.ImportoRicevuto.Name = "ImportoRicevuto"
        Me.ImportoRicevuto.Size = New System.Drawing.Size(229, 21)
        Me.ImportoRicevuto.TabIndex = 0
        Me.ImportoRicevuto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SaldaScadenzeInOrdine)
        Me.GroupBox2.Controls.Add(Me.SaldaScadenzeSelezionate)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.OrdineDecrescente)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(378, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(161, 98)
        Me.GroupBox2.TabIndex = 265
        Me.GroupBox2.TabStop = False
        '
        'SaldaScadenzeInOrdine
        '
        Me.SaldaScadenzeInOrdine.AutoSize = True
        Me.SaldaScadenzeInOrdine.Checked = True
        Me.SaldaScadenzeInOrdine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SaldaScadenzeInOrdine.Location = New System.Drawing.Point(6, 29)
        Me.SaldaScadenzeInOrdine.Name = "SaldaScadenzeInOrdine"
        Me.SaldaScadenzeInOrdine.Size = New System.Drawing.Size(150, 19)
        Me.SaldaScadenzeInOrdine.TabIndex = 2
        Me.SaldaScadenzeInOrdine.TabStop = True
        Me.SaldaScadenzeInOrdine.Text = "Salda in ordine di data"
        Me.SaldaScadenzeInOrdine.UseVisualStyleBackColor = True
        '
        'SaldaScadenzeSelezionate
        '
        Me.SaldaScadenzeSelezionate.AutoSize = True
        Me.SaldaScadenzeSelezionate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SaldaScadenzeSelezionate.Location = New System.Drawing.Point(6, 48)
        Me.SaldaScadenzeSelezionate.Name = "SaldaScadenzeSelezionate"
        Me.SaldaScadenzeSelezionate.Size = New System.Drawing.Size(125, 19)
        Me.SaldaScadenzeSelezionate.TabIndex = 4
        Me.SaldaScadenzeSelezionate.Text = "Salda selezionate"
        Me.SaldaScadenzeSelezionate.UseVisualStyleBackColor = True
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
        Me.Label8.Size = New System.Drawing.Size(157, 16)
        Me.Label8.TabIndex = 149
        Me.Label8.Text = "Parametri"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OrdineDecrescente
        '
        Me.OrdineDecrescente.AutoSize = True
        Me.OrdineDecrescente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OrdineDecrescente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdineDecrescente.ForeColor = System.Drawing.Color.Black
        Me.OrdineDecrescente.Location = New System.Drawing.Point(6, 75)
        Me.OrdineDecrescente.Name = "OrdineDecrescente"
        Me.OrdineDecrescente.Size = New System.Drawing.Size(134, 19)
        Me.OrdineDecrescente.TabIndex = 1
        Me.OrdineDecrescente.TabStop = False
        Me.OrdineDecrescente.Text = "Ordine decrescente"
        Me.OrdineDecrescente.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.LabelImportoSelezionato)
        Me.GroupBox3.Controls.Add(Me.GrigliaScadenze)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 148)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1266, 545)
        Me.GroupBox3.TabIndex = 266
        Me.GroupBox3.TabStop = False
        '
        'LabelImportoSelezionato
        '
        Me.LabelImportoSelezionato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelImportoSelezionato.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelImportoSelezionato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImportoSelezionato.ForeColor = System.Drawing.Color.DimGray
        Me.LabelImportoSelezionato.Location = New System.Drawing.Point(1064, 10)
        Me.LabelImportoSelezionato.Name = "LabelImportoSelezionato"
        Me.LabelImportoSelezionato.Size = New System.Drawing.Size(191, 15)
        Me.LabelImportoSelezionato.TabIndex = 152
        Me.LabelImportoSelezionato.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GrigliaScadenze
        '
        Me.GrigliaScadenze.AllowUserToAddRows = False
        Me.GrigliaScadenze.AllowUserToDeleteRows = False
        Me.GrigliaScadenze.AllowUserToResizeColumns = False
        Me.GrigliaScadenze.AllowUserToResizeRows = False
        Me.GrigliaScadenze.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaScadenze.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaScadenze.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaScadenze.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaScadenze.DefaultCellStyle = DataGridViewCellStyle8
        Me.GrigliaScadenze.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaScadenze.Enabled = False
        Me.GrigliaScadenze.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaScadenze.Location = New System.Drawing.Point(2, 26)
        Me.GrigliaScadenze.MultiSelect = False
        Me.GrigliaScadenze.Name = "GrigliaScadenze"
        Me.GrigliaScadenze.RowHeadersVisible = False
        Me.GrigliaScadenze.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaScadenze.Size = New System.Drawing.Size(1262, 516)
        Me.GrigliaScadenze.TabIndex = 151
        Me.GrigliaScadenze.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(73, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(250, 15)
        Me.Label5.TabIndex = 150
        Me.Label5.Text = "(solo aperte con il campo ""Avere"" valorizzato)"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(2, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1262, 16)
        Me.Label4.TabIndex = 176
        Me.Label4.Text = "Scadenze"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(150, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(101, 14)
        Me.Label7.TabIndex = 156
        Me.Label7.Text = "Pagamento parziale"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(29, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 14)
        Me.Label3.TabIndex = 155
        Me.Label3.Text = "Pagamento totale"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(135, 78)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(10, 11)
        Me.Panel2.TabIndex = 154
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.LightGreen
        Me.Panel1.Location = New System.Drawing.Point(19, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(10, 11)
        Me.Panel1.TabIndex = 153
        '
        'MetodoDiPagamento
        '
        Me.MetodoDiPagamento.BackColor = System.Drawing.Color.White
        Me.MetodoDiPagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MetodoDiPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetodoDiPagamento.FormattingEnabled = True
        Me.MetodoDiPagamento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MetodoDiPagamento.IntegralHeight = False
        Me.MetodoDiPagamento.ItemHeight = 15
        Me.MetodoDiPagamento.Location = New System.Drawing.Point(38, 26)
        Me.MetodoDiPagamento.MaxLength = 255
        Me.MetodoDiPagamento.Name = "MetodoDiPagamento"
        Me.MetodoDiPagamento.Size = New System.Drawing.Size(193, 23)
        Me.MetodoDiPagamento.TabIndex = 151
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Conto)
        Me.GroupBox5.Controls.Add(Me.CodiceMetodoDiPagamento)
        Me.GroupBox5.Controls.Add(Me.LabelImportoRicevuto)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.ImportoRicevuto)
        Me.GroupBox5.Controls.Add(Me.MetodoDiPagamento)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(543, 54)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(233, 98)
        Me.GroupBox5.TabIndex = 268
        Me.GroupBox5.TabStop = False
        '
        'Conto
        '
        Me.Conto.BackColor = System.Drawing.Color.White
        Me.Conto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Conto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Conto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conto.FormattingEnabled = True
        Me.Conto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Conto.IntegralHeight = False
        Me.Conto.ItemHeight = 15
        Me.Conto.Location = New System.Drawing.Point(2, 50)
        Me.Conto.MaxLength = 255
        Me.Conto.Name = "Conto"
        Me.Conto.Size = New System.Drawing.Size(229, 23)
        Me.Conto.TabIndex = 559
        '
        'CodiceMetodoDiPagamento
        '
        Me.CodiceMetodoDiPagamento.Enabled = False
        Me.CodiceMetodoDiPagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMetodoDiPagamento.Location = New System.Drawing.Point(2, 26)
        Me.CodiceMetodoDiPagamento.MaxLength = 255
        Me.CodiceMetodoDiPagamento.Multiline = True
        Me.CodiceMetodoDiPagamento.Name = "CodiceMetodoDiPagamento"
        Me.CodiceMetodoDiPagamento.ReadOnly = True
        Me.CodiceMetodoDiPagamento.Size = New System.Drawing.Size(35, 23)
        Me.CodiceMetodoDiPagamento.TabIndex = 558
        '
        'LabelImportoRicevuto
        '
        Me.LabelImportoRicevuto.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.LabelImportoRicevuto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelImportoRicevuto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImportoRicevuto.ForeColor = System.Drawing.Color.Silver
        Me.LabelImportoRicevuto.Location = New System.Drawing.Point(4, 75)
        Me.LabelImportoRicevuto.Name = "LabelImportoRicevuto"
        Me.LabelImportoRicevuto.Size = New System.Drawing.Size(225, 18)
        Me.LabelImportoRicevuto.TabIndex = 272
        Me.LabelImportoRicevuto.Text = "... importo ricevuto"
        Me.LabelImportoRicevuto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Label11.Size = New System.Drawing.Size(229, 16)
        Me.Label11.TabIndex = 149
        Me.Label11.Text = "Pagamento"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.SaldaScadenze)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(1052, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(218, 98)
        Me.GroupBox4.TabIndex = 269
        Me.GroupBox4.TabStop = False
        '
        'SaldaScadenze
        '
        Me.SaldaScadenze.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaldaScadenze.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SaldaScadenze.Enabled = False
        Me.SaldaScadenze.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaldaScadenze.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.SaldaScadenze.Image = CType(resources.GetObject("SaldaScadenze.Image"), System.Drawing.Image)
        Me.SaldaScadenze.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SaldaScadenze.Location = New System.Drawing.Point(1, 8)
        Me.SaldaScadenze.Name = "SaldaScadenze"
        Me.SaldaScadenze.Size = New System.Drawing.Size(216, 88)
        Me.SaldaScadenze.TabIndex = 267
        Me.SaldaScadenze.TabStop = False
        Me.SaldaScadenze.Text = "Procedi con il saldo delle " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "scadenze selezionate"
        Me.SaldaScadenze.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SaldaScadenze.UseVisualStyleBackColor = True
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1274, 50)
        Me.MenuStrip2.TabIndex = 288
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
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(762, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(448, 43)
        Me.LabelMenuTitolo.TabIndex = 304
        Me.LabelMenuTitolo.Text = "» pagamento scadenze ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 305
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel1)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Panel2)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(782, 54)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(264, 98)
        Me.GroupBox6.TabIndex = 306
        Me.GroupBox6.TabStop = False
        '
        'F_SaldaPiuScadenze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1274, 696)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_SaldaPiuScadenze"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Pagamento scadenze cliente"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.GrigliaScadenze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ResetCampiAnagrafica As System.Windows.Forms.Button
    Friend WithEvents IndiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents RagioneSociale As System.Windows.Forms.ComboBox
    Friend WithEvents ImportoRicevuto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents SaldaScadenzeInOrdine As System.Windows.Forms.RadioButton
    Friend WithEvents OrdineDecrescente As System.Windows.Forms.CheckBox
    Friend WithEvents SaldaScadenzeSelezionate As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ImportoDaSaldare As System.Windows.Forms.TextBox
    Friend WithEvents GrigliaScadenze As System.Windows.Forms.DataGridView
    Friend WithEvents LabelImportoSelezionato As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MetodoDiPagamento As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Fornitori As System.Windows.Forms.RadioButton
    Friend WithEvents Clienti As System.Windows.Forms.RadioButton
    Friend WithEvents Commesse As System.Windows.Forms.RadioButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelRagioneSociale As System.Windows.Forms.Label
    Friend WithEvents LabelCodice As System.Windows.Forms.Label
    Friend WithEvents LabelImportoDaSaldare As System.Windows.Forms.Label
    Friend WithEvents SaldaScadenze As System.Windows.Forms.Button
    Friend WithEvents LabelImportoRicevuto As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CodiceMetodoDiPagamento As System.Windows.Forms.TextBox
    Friend WithEvents Conto As System.Windows.Forms.ComboBox
End Class
