Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Documenti))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'TabPageImporti
        '
        Me.TabPageImporti.TabIndex = 0
        Me.TabPageImporti.Text = "Tot. Importi       "
        Me.TabPageImporti.UseVisualStyleBackColor = True
        '
        'GrigliaTotaliImporti
        '
        Me.GrigliaTotaliImporti.AllowUserToAddRows = False
        Me.GrigliaTotaliImporti.AllowUserToDeleteRows = False
        Me.GrigliaTotaliImporti.AllowUserToResizeColumns = False
        Me.GrigliaTotaliImporti.AllowUserToResizeRows = False
        Me.GrigliaTotaliImporti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrigliaTotaliImporti.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaTotaliImporti.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaTotaliImporti.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.GrigliaTotaliImporti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaTotaliImporti.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTotaliImporti.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaTotaliImporti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTotaliImporti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaTotaliImporti.Location = New System.Drawing.Point(0, 2)
        Me.GrigliaTotaliImporti.Name = "GrigliaTotaliImporti"
        Me.GrigliaTotaliImporti.RowHeadersVisible = False
        Me.GrigliaTotaliImporti.RowTemplate.Height = NumColSeriale
        Me.GrigliaTotaliImporti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTotaliImporti.Size = New System.Drawing.Size(193, 81)
        Me.GrigliaTotaliImporti.TabIndex = 269
        Me.GrigliaTotaliImporti.TabStop = False
        '
        'TabPageQuantita
        '
        Me.TabPageQuantita.Controls.Add(Me.GrigliaTotaliQuantita)
        Me.TabPageQuantita.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPageQuantita.Location = New System.Drawing.Point(4, NumColPulsanteGiu)
        Me.TabPageQuantita.Name = "TabPageQuantita"
        Me.TabPageQuantita.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageQuantita.Size = New System.Drawing.Size(195, 84)
        Me.TabPageQuantita.TabIndex = 1
        Me.TabPageQuantita.Text = "Tot. Q.tà               "
        Me.TabPageQuantita.UseVisualStyleBackColor = True
        '
        'GrigliaTotaliQuantita
        '
        Me.GrigliaTotaliQuantita.AllowUserToAddRows = False
        Me.GrigliaTotaliQuantita.AllowUserToDeleteRows = False
        Me.GrigliaTotaliQuantita.AllowUserToResizeColumns = False
        Me.GrigliaTotaliQuantita.AllowUserToResizeRows = False
        Me.GrigliaTotaliQuantita.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaTotaliQuantita.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaTotaliQuantita.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.GrigliaTotaliQuantita.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaTotaliQuantita.ColumnHeadersVisible = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTotaliQuantita.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaTotaliQuantita.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTotaliQuantita.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaTotaliQuantita.Location = New System.Drawing.Point(0, 2)
        Me.GrigliaTotaliQuantita.MultiSelect = False
        Me.GrigliaTotaliQuantita.Name = "GrigliaTotaliQuantita"
        Me.GrigliaTotaliQuantita.RowHeadersVisible = False
        Me.GrigliaTotaliQuantita.RowTemplate.Height = NumColSeriale
        Me.GrigliaTotaliQuantita.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaTotaliQuantita.Size = New System.Drawing.Size(193, 81)
        Me.GrigliaTotaliQuantita.TabIndex = 270
        Me.GrigliaTotaliQuantita.TabStop = False
        '
        'GroupBoxTrasformaIn
        '
        Me.GroupBoxTrasformaIn.Controls.Add(Me.TipoFatturaElettronicaSemplificataTrasforma)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.TipoDocumentoFatturaElettronicaTrasforma)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.ChiudiGeneraDocumento)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.Label9)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.Label4)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.DocTrasforma)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.ImpostaComeFatturato)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.GruppoNumerazioneTrasforma)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.Trasforma)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.SerieDocumentoTrasforma)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.NumeroDocumentoTrasforma)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.DataDocumentoTrasforma)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.CodiceDocumentoTrasforma)
        Me.GroupBoxTrasformaIn.Controls.Add(Me.TipoDocumentoTrasforma)
        Me.GroupBoxTrasformaIn.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTrasformaIn.Location = New System.Drawing.Point(33, 708)
        Me.GroupBoxTrasformaIn.Name = "GroupBoxTrasformaIn"
        Me.GroupBoxTrasformaIn.Size = New System.Drawing.Size(558, 214)
        Me.GroupBoxTrasformaIn.TabIndex = 184
        Me.GroupBoxTrasformaIn.TabStop = False
        Me.GroupBoxTrasformaIn.Visible = False
        '
        'TipoFatturaElettronicaSemplificataTrasforma
        '
        Me.TipoFatturaElettronicaSemplificataTrasforma.AutoSize = True
        Me.TipoFatturaElettronicaSemplificataTrasforma.BackColor = System.Drawing.Color.White
        Me.TipoFatturaElettronicaSemplificataTrasforma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoFatturaElettronicaSemplificataTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoFatturaElettronicaSemplificataTrasforma.ForeColor = System.Drawing.Color.DimGray
        Me.TipoFatturaElettronicaSemplificataTrasforma.Location = New System.Drawing.Point(206, 173)
        Me.TipoFatturaElettronicaSemplificataTrasforma.Name = "TipoFatturaElettronicaSemplificataTrasforma"
        Me.TipoFatturaElettronicaSemplificataTrasforma.Size = New System.Drawing.Size(222, NumColEvaso)
        Me.TipoFatturaElettronicaSemplificataTrasforma.TabIndex = 248
        Me.TipoFatturaElettronicaSemplificataTrasforma.Text = "TipoFatturaElettronicaSemplificata"
        Me.TipoFatturaElettronicaSemplificataTrasforma.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TipoFatturaElettronicaSemplificataTrasforma.UseVisualStyleBackColor = False
        Me.TipoFatturaElettronicaSemplificataTrasforma.Visible = False
        '
        'TipoDocumentoFatturaElettronicaTrasforma
        '
        Me.TipoDocumentoFatturaElettronicaTrasforma.BackColor = System.Drawing.Color.White
        Me.TipoDocumentoFatturaElettronicaTrasforma.Enabled = False
        Me.TipoDocumentoFatturaElettronicaTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoFatturaElettronicaTrasforma.Location = New System.Drawing.Point(6, 172)
        Me.TipoDocumentoFatturaElettronicaTrasforma.Name = "TipoDocumentoFatturaElettronicaTrasforma"
        Me.TipoDocumentoFatturaElettronicaTrasforma.ReadOnly = True
        Me.TipoDocumentoFatturaElettronicaTrasforma.Size = New System.Drawing.Size(196, NumColPulsanteSu)
        Me.TipoDocumentoFatturaElettronicaTrasforma.TabIndex = 247
        Me.TipoDocumentoFatturaElettronicaTrasforma.TabStop = False
        Me.TipoDocumentoFatturaElettronicaTrasforma.Visible = False
        '
        'ChiudiGeneraDocumento
        '
        Me.ChiudiGeneraDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChiudiGeneraDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChiudiGeneraDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChiudiGeneraDocumento.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ChiudiGeneraDocumento.Location = New System.Drawing.Point(434, 172)
        Me.ChiudiGeneraDocumento.Name = "ChiudiGeneraDocumento"
        Me.ChiudiGeneraDocumento.Size = New System.Drawing.Size(122, 40)
        Me.ChiudiGeneraDocumento.TabIndex = 246
        Me.ChiudiGeneraDocumento.Text = "Chiudi"
        Me.ChiudiGeneraDocumento.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(2, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(432, NumColSeriale)
        Me.Label9.TabIndex = 245
        Me.Label9.Text = "N°                     S.                Data"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(2, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(554, 16)
        Me.Label4.TabIndex = 181
        Me.Label4.Text = "Documento da Generare ..."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DocTrasforma
        '
        Me.DocTrasforma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DocTrasforma.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DocTrasforma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocTrasforma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DocTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocTrasforma.FormattingEnabled = True
        Me.DocTrasforma.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DocTrasforma.ItemHeight = NumColCarica
        Me.DocTrasforma.Location = New System.Drawing.Point(2, NumColCodiceMagazzino)
        Me.DocTrasforma.MaxDropDownItems = 30
        Me.DocTrasforma.Name = "DocTrasforma"
        Me.DocTrasforma.Size = New System.Drawing.Size(432, NumColImponibile)
        Me.DocTrasforma.TabIndex = 180
        Me.DocTrasforma.TabStop = False
        '
        'ImpostaComeFatturato
        '
        Me.ImpostaComeFatturato.AutoSize = True
        Me.ImpostaComeFatturato.BackColor = System.Drawing.Color.White
        Me.ImpostaComeFatturato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImpostaComeFatturato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImpostaComeFatturato.ForeColor = System.Drawing.Color.DimGray
        Me.ImpostaComeFatturato.Location = New System.Drawing.Point(3, 98)
        Me.ImpostaComeFatturato.Name = "ImpostaComeFatturato"
        Me.ImpostaComeFatturato.Size = New System.Drawing.Size(292, NumColEvaso)
        Me.ImpostaComeFatturato.TabIndex = 170
        Me.ImpostaComeFatturato.Text = "Imposta documento corrente come ""Fatturato"""
        Me.ImpostaComeFatturato.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ImpostaComeFatturato.UseVisualStyleBackColor = False
        Me.ImpostaComeFatturato.Visible = False
        '
        'GruppoNumerazioneTrasforma
        '
        Me.GruppoNumerazioneTrasforma.BackColor = System.Drawing.Color.White
        Me.GruppoNumerazioneTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GruppoNumerazioneTrasforma.Location = New System.Drawing.Point(70, 203)
        Me.GruppoNumerazioneTrasforma.Name = "GruppoNumerazioneTrasforma"
        Me.GruppoNumerazioneTrasforma.Size = New System.Drawing.Size(105, NumColPulsanteSu)
        Me.GruppoNumerazioneTrasforma.TabIndex = 169
        Me.GruppoNumerazioneTrasforma.Visible = False
        '
        'Trasforma
        '
        Me.Trasforma.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Trasforma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Trasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Trasforma.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Trasforma.Location = New System.Drawing.Point(434, NumColIvato)
        Me.Trasforma.Name = "Trasforma"
        Me.Trasforma.Size = New System.Drawing.Size(122, 147)
        Me.Trasforma.TabIndex = 139
        Me.Trasforma.Text = "Genera »"
        Me.Trasforma.UseVisualStyleBackColor = True
        '
        'SerieDocumentoTrasforma
        '
        Me.SerieDocumentoTrasforma.BackColor = System.Drawing.SystemColors.Info
        Me.SerieDocumentoTrasforma.Enabled = False
        Me.SerieDocumentoTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerieDocumentoTrasforma.Location = New System.Drawing.Point(73, 72)
        Me.SerieDocumentoTrasforma.Name = "SerieDocumentoTrasforma"
        Me.SerieDocumentoTrasforma.ReadOnly = True
        Me.SerieDocumentoTrasforma.Size = New System.Drawing.Size(32, NumColPulsanteSu)
        Me.SerieDocumentoTrasforma.TabIndex = 134
        Me.SerieDocumentoTrasforma.TabStop = False
        '
        'NumeroDocumentoTrasforma
        '
        Me.NumeroDocumentoTrasforma.BackColor = System.Drawing.SystemColors.Info
        Me.NumeroDocumentoTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroDocumentoTrasforma.Location = New System.Drawing.Point(2, 72)
        Me.NumeroDocumentoTrasforma.Name = "NumeroDocumentoTrasforma"
        Me.NumeroDocumentoTrasforma.Size = New System.Drawing.Size(70, NumColPulsanteSu)
        Me.NumeroDocumentoTrasforma.TabIndex = 133
        Me.NumeroDocumentoTrasforma.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataDocumentoTrasforma
        '
        Me.DataDocumentoTrasforma.BackColor = System.Drawing.SystemColors.Info
        Me.DataDocumentoTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataDocumentoTrasforma.Location = New System.Drawing.Point(106, 72)
        Me.DataDocumentoTrasforma.Name = "DataDocumentoTrasforma"
        Me.DataDocumentoTrasforma.Size = New System.Drawing.Size(98, NumColPulsanteSu)
        Me.DataDocumentoTrasforma.TabIndex = 135
        Me.DataDocumentoTrasforma.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CodiceDocumentoTrasforma
        '
        Me.CodiceDocumentoTrasforma.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CodiceDocumentoTrasforma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceDocumentoTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumentoTrasforma.FormattingEnabled = True
        Me.CodiceDocumentoTrasforma.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceDocumentoTrasforma.ItemHeight = NumColCarica
        Me.CodiceDocumentoTrasforma.Location = New System.Drawing.Point(181, 201)
        Me.CodiceDocumentoTrasforma.MaxDropDownItems = 30
        Me.CodiceDocumentoTrasforma.Name = "CodiceDocumentoTrasforma"
        Me.CodiceDocumentoTrasforma.Size = New System.Drawing.Size(78, NumColImponibile)
        Me.CodiceDocumentoTrasforma.TabIndex = 129
        Me.CodiceDocumentoTrasforma.TabStop = False
        Me.CodiceDocumentoTrasforma.Visible = False
        '
        'TipoDocumentoTrasforma
        '
        Me.TipoDocumentoTrasforma.BackColor = System.Drawing.SystemColors.Info
        Me.TipoDocumentoTrasforma.Enabled = False
        Me.TipoDocumentoTrasforma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoTrasforma.Location = New System.Drawing.Point(3, 203)
        Me.TipoDocumentoTrasforma.Name = "TipoDocumentoTrasforma"
        Me.TipoDocumentoTrasforma.ReadOnly = True
        Me.TipoDocumentoTrasforma.Size = New System.Drawing.Size(64, NumColPulsanteSu)
        Me.TipoDocumentoTrasforma.TabIndex = 130
        Me.TipoDocumentoTrasforma.TabStop = False
        Me.TipoDocumentoTrasforma.Visible = False
        '
        'ReimpostaLarghezzaColonne
        '
        Me.ReimpostaLarghezzaColonne.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ReimpostaLarghezzaColonne.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReimpostaLarghezzaColonne.ForeColor = System.Drawing.Color.Black
        Me.ReimpostaLarghezzaColonne.Location = New System.Drawing.Point(239, 1002)
        Me.ReimpostaLarghezzaColonne.Name = "ReimpostaLarghezzaColonne"
        Me.ReimpostaLarghezzaColonne.Size = New System.Drawing.Size(134, NumColIva)
        Me.ReimpostaLarghezzaColonne.TabIndex = 113
        Me.ReimpostaLarghezzaColonne.TabStop = False
        Me.ReimpostaLarghezzaColonne.Text = "Reimposta colonne"
        Me.ReimpostaLarghezzaColonne.UseVisualStyleBackColor = True
        Me.ReimpostaLarghezzaColonne.Visible = False
        '
        'GrigliaIvaDocumento
        '
        Me.GrigliaIvaDocumento.AllowUserToAddRows = False
        Me.GrigliaIvaDocumento.AllowUserToDeleteRows = False
        Me.GrigliaIvaDocumento.AllowUserToResizeColumns = False
        Me.GrigliaIvaDocumento.AllowUserToResizeRows = False
        Me.GrigliaIvaDocumento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaIvaDocumento.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaIvaDocumento.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaIvaDocumento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GrigliaIvaDocumento.ColumnHeadersHeight = NumColPulsanteGiu
        Me.GrigliaIvaDocumento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaIvaDocumento.DefaultCellStyle = DataGridViewCellStyle4
        Me.GrigliaIvaDocumento.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaIvaDocumento.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaIvaDocumento.Location = New System.Drawing.Point(805, 603)
        Me.GrigliaIvaDocumento.Name = "GrigliaIvaDocumento"
        Me.GrigliaIvaDocumento.RowHeadersVisible = False
        Me.GrigliaIvaDocumento.RowTemplate.Height = NumColEvaso
        Me.GrigliaIvaDocumento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaIvaDocumento.Size = New System.Drawing.Size(249, 79)
        Me.GrigliaIvaDocumento.TabIndex = NumColPulsanteGiu
        Me.GrigliaIvaDocumento.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.LabelCalcoloRitenuta)
        Me.GroupBox11.Controls.Add(Me.GroupBoxRitenuta)
        Me.GroupBox11.Controls.Add(Me.LabelCalcoloRitenutaImporto)
        Me.GroupBox11.Location = New System.Drawing.Point(333, 598)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(230, 84)
        Me.GroupBox11.TabIndex = 5
        Me.GroupBox11.TabStop = False
        '
        'LabelCalcoloRitenuta
        '
        Me.LabelCalcoloRitenuta.AutoSize = True
        Me.LabelCalcoloRitenuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCalcoloRitenuta.ForeColor = System.Drawing.Color.Gray
        Me.LabelCalcoloRitenuta.Location = New System.Drawing.Point(3, 65)
        Me.LabelCalcoloRitenuta.Name = "LabelCalcoloRitenuta"
        Me.LabelCalcoloRitenuta.Size = New System.Drawing.Size(114, NumColCarica)
        Me.LabelCalcoloRitenuta.TabIndex = 200
        Me.LabelCalcoloRitenuta.Text = "Ritenuta del 2018 »"
        Me.LabelCalcoloRitenuta.Visible = False
        '
        'GroupBoxRitenuta
        '
        Me.GroupBoxRitenuta.Controls.Add(Me.RitenutaPagata)
        Me.GroupBoxRitenuta.Controls.Add(Me.PercentualeCalcoloRitenuta)
        Me.GroupBoxRitenuta.Controls.Add(Me.TotaleRitenuta)
        Me.GroupBoxRitenuta.Controls.Add(Me.TotaleImponibileRitenuta)
        Me.GroupBoxRitenuta.Controls.Add(Me.PercentualeRitenuta)
        Me.GroupBoxRitenuta.Controls.Add(Me.Label53)
        Me.GroupBoxRitenuta.Controls.Add(Me.Label56)
        Me.GroupBoxRitenuta.Controls.Add(Me.Label81)
        Me.GroupBoxRitenuta.Font = New System.Drawing.Font("Microsoft Sans Serif", 3.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxRitenuta.Location = New System.Drawing.Point(4, 7)
        Me.GroupBoxRitenuta.Name = "GroupBoxRitenuta"
        Me.GroupBoxRitenuta.Size = New System.Drawing.Size(222, 56)
        Me.GroupBoxRitenuta.TabIndex = 199
        Me.GroupBoxRitenuta.TabStop = False
        Me.GroupBoxRitenuta.Visible = False
        '
        'RitenutaPagata
        '
        Me.RitenutaPagata.AutoSize = True
        Me.RitenutaPagata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RitenutaPagata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RitenutaPagata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RitenutaPagata.Location = New System.Drawing.Point(4, 33)
        Me.RitenutaPagata.Name = "RitenutaPagata"
        Me.RitenutaPagata.Size = New System.Drawing.Size(65, NumColEvaso)
        Me.RitenutaPagata.TabIndex = 200
        Me.RitenutaPagata.TabStop = False
        Me.RitenutaPagata.Text = "Pagata"
        Me.RitenutaPagata.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RitenutaPagata.UseVisualStyleBackColor = True
        '
        'PercentualeCalcoloRitenuta
        '
        Me.PercentualeCalcoloRitenuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercentualeCalcoloRitenuta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercentualeCalcoloRitenuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeCalcoloRitenuta.Location = New System.Drawing.Point(86, 7)
        Me.PercentualeCalcoloRitenuta.Name = "PercentualeCalcoloRitenuta"
        Me.PercentualeCalcoloRitenuta.Size = New System.Drawing.Size(NumColAltriDati, NumColPulsanteSu)
        Me.PercentualeCalcoloRitenuta.TabIndex = NumColArticolo
        Me.PercentualeCalcoloRitenuta.TabStop = False
        Me.PercentualeCalcoloRitenuta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TotaleRitenuta
        '
        Me.TotaleRitenuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleRitenuta.BackColor = System.Drawing.Color.White
        Me.TotaleRitenuta.Cursor = System.Windows.Forms.Cursors.Default
        Me.TotaleRitenuta.Enabled = False
        Me.TotaleRitenuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleRitenuta.Location = New System.Drawing.Point(150, 30)
        Me.TotaleRitenuta.Name = "TotaleRitenuta"
        Me.TotaleRitenuta.ReadOnly = True
        Me.TotaleRitenuta.Size = New System.Drawing.Size(68, NumColPulsanteSu)
        Me.TotaleRitenuta.TabIndex = 8
        Me.TotaleRitenuta.TabStop = False
        Me.TotaleRitenuta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleImponibileRitenuta
        '
        Me.TotaleImponibileRitenuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleImponibileRitenuta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleImponibileRitenuta.Enabled = False
        Me.TotaleImponibileRitenuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleImponibileRitenuta.Location = New System.Drawing.Point(150, 7)
        Me.TotaleImponibileRitenuta.Name = "TotaleImponibileRitenuta"
        Me.TotaleImponibileRitenuta.ReadOnly = True
        Me.TotaleImponibileRitenuta.Size = New System.Drawing.Size(68, NumColPulsanteSu)
        Me.TotaleImponibileRitenuta.TabIndex = NumColRitenuta
        Me.TotaleImponibileRitenuta.TabStop = False
        Me.TotaleImponibileRitenuta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PercentualeRitenuta
        '
        Me.PercentualeRitenuta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercentualeRitenuta.Enabled = False
        Me.PercentualeRitenuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeRitenuta.Location = New System.Drawing.Point(4, 7)
        Me.PercentualeRitenuta.Name = "PercentualeRitenuta"
        Me.PercentualeRitenuta.Size = New System.Drawing.Size(38, NumColPulsanteSu)
        Me.PercentualeRitenuta.TabIndex = 6
        Me.PercentualeRitenuta.TabStop = False
        Me.PercentualeRitenuta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(44, NumColPrezzoTotale)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(41, NumColCarica)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "%  sul"
        '
        'Label56
        '
        Me.Label56.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(107, 33)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(43, NumColCarica)
        Me.Label56.TabIndex = 9
        Me.Label56.Text = "Totale:"
        '
        'Label81
        '
        Me.Label81.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label81.Location = New System.Drawing.Point(114, NumColPrezzoTotale)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(37, NumColCarica)
        Me.Label81.TabIndex = NumColCarica
        Me.Label81.Text = "%  di:"
        '
        'LabelCalcoloRitenutaImporto
        '
        Me.LabelCalcoloRitenutaImporto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCalcoloRitenutaImporto.ForeColor = System.Drawing.Color.Gray
        Me.LabelCalcoloRitenutaImporto.Location = New System.Drawing.Point(110, 65)
        Me.LabelCalcoloRitenutaImporto.Name = "LabelCalcoloRitenutaImporto"
        Me.LabelCalcoloRitenutaImporto.Size = New System.Drawing.Size(115, NumColCarica)
        Me.LabelCalcoloRitenutaImporto.TabIndex = 203
        Me.LabelCalcoloRitenutaImporto.Text = "0,00"
        Me.LabelCalcoloRitenutaImporto.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelCalcoloRitenutaImporto.Visible = False
        '
        'AbilitaRitenuta
        '
        Me.AbilitaRitenuta.AutoSize = True
        Me.AbilitaRitenuta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaRitenuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaRitenuta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaRitenuta.Location = New System.Drawing.Point(7, NumColEnasarco)
        Me.AbilitaRitenuta.Name = "AbilitaRitenuta"
        Me.AbilitaRitenuta.Size = New System.Drawing.Size(133, NumColEvaso)
        Me.AbilitaRitenuta.TabIndex = NumColPrezzoTotale
        Me.AbilitaRitenuta.TabStop = False
        Me.AbilitaRitenuta.Text = "Ritenuta d'Acconto"
        Me.AbilitaRitenuta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaRitenuta.UseVisualStyleBackColor = True
        '
        'GroupBox31
        '
        Me.GroupBox31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox31.Controls.Add(Me.Label34)
        Me.GroupBox31.Controls.Add(Me.DataLiquidazioneIva)
        Me.GroupBox31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox31.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox31.Location = New System.Drawing.Point(805, 568)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(249, 35)
        Me.GroupBox31.TabIndex = 267
        Me.GroupBox31.TabStop = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Gray
        Me.Label34.Location = New System.Drawing.Point(5, NumColArticolo)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(161, NumColCarica)
        Me.Label34.TabIndex = 137
        Me.Label34.Text = "Data rif. per liquidazione IVA:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.LabelDescrizioneSpeseIncasso)
        Me.GroupBox2.Controls.Add(Me.DescrizioneSpeseIncasso)
        Me.GroupBox2.Controls.Add(Me.ResetCampiSpeseIncasso)
        Me.GroupBox2.Controls.Add(Me.ConfiguraDescrizioneSpeseDiTrasporto)
        Me.GroupBox2.Controls.Add(Me.LabelImportoSpeseIncasso)
        Me.GroupBox2.Controls.Add(Me.LabelCodiceIvaSpeseIncasso)
        Me.GroupBox2.Controls.Add(Me.ImportoSpeseIncasso)
        Me.GroupBox2.Controls.Add(Me.CodiceIvaSpeseIncasso)
        Me.GroupBox2.Controls.Add(Me.RitenutaSuSpese)
        Me.GroupBox2.Controls.Add(Me.LabelImportoBollo)
        Me.GroupBox2.Controls.Add(Me.LabelImportoAcconto)
        Me.GroupBox2.Controls.Add(Me.LabelImportoSpese)
        Me.GroupBox2.Controls.Add(Me.CodicePagamentoAcconto)
        Me.GroupBox2.Controls.Add(Me.PulisciCampiSpese)
        Me.GroupBox2.Controls.Add(Me.IvaBollo)
        Me.GroupBox2.Controls.Add(Me.PulisciCampiBollo)
        Me.GroupBox2.Controls.Add(Me.LabelCodiceIvaSpese)
        Me.GroupBox2.Controls.Add(Me.PulisciCampiAcconto)
        Me.GroupBox2.Controls.Add(Me.LabelNumeroBollo)
        Me.GroupBox2.Controls.Add(Me.LabelDescrizioneBollo)
        Me.GroupBox2.Controls.Add(Me.LabelDescrizioneAcconto)
        Me.GroupBox2.Controls.Add(Me.LabelDescrizioneSpese)
        Me.GroupBox2.Controls.Add(Me.IvaSpese)
        Me.GroupBox2.Controls.Add(Me.NumeroBollo)
        Me.GroupBox2.Controls.Add(Me.DescrizioneSpese)
        Me.GroupBox2.Controls.Add(Me.PagamentoAcconto)
        Me.GroupBox2.Controls.Add(Me.ImportoSpese)
        Me.GroupBox2.Controls.Add(Me.ImportoAcconto)
        Me.GroupBox2.Controls.Add(Me.ImportoBollo)
        Me.GroupBox2.Controls.Add(Me.DescrizioneAcconto)
        Me.GroupBox2.Controls.Add(Me.DescrizioneBollo)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 568)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(325, 114)
        Me.GroupBox2.TabIndex = 271
        Me.GroupBox2.TabStop = False
        '
        'ResetCampiSpeseIncasso
        '
        Me.ResetCampiSpeseIncasso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiSpeseIncasso.Image = CType(resources.GetObject("ResetCampiSpeseIncasso.Image"), System.Drawing.Image)
        Me.ResetCampiSpeseIncasso.Location = New System.Drawing.Point(305, 91)
        Me.ResetCampiSpeseIncasso.Name = "ResetCampiSpeseIncasso"
        Me.ResetCampiSpeseIncasso.Size = New System.Drawing.Size(16, 16)
        Me.ResetCampiSpeseIncasso.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ResetCampiSpeseIncasso.TabIndex = 205
        Me.ResetCampiSpeseIncasso.TabStop = False
        '
        'ConfiguraDescrizioneSpeseDiTrasporto
        '
        Me.ConfiguraDescrizioneSpeseDiTrasporto.Appearance = System.Windows.Forms.Appearance.Button
        Me.ConfiguraDescrizioneSpeseDiTrasporto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraDescrizioneSpeseDiTrasporto.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraDescrizioneSpeseDiTrasporto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraDescrizioneSpeseDiTrasporto.Location = New System.Drawing.Point(145, 61)
        Me.ConfiguraDescrizioneSpeseDiTrasporto.Name = "ConfiguraDescrizioneSpeseDiTrasporto"
        Me.ConfiguraDescrizioneSpeseDiTrasporto.Size = New System.Drawing.Size(NumColPulsanteGiu, NumColIvato)
        Me.ConfiguraDescrizioneSpeseDiTrasporto.TabIndex = 204
        Me.ConfiguraDescrizioneSpeseDiTrasporto.TabStop = False
        Me.ConfiguraDescrizioneSpeseDiTrasporto.Text = "«"
        Me.ConfiguraDescrizioneSpeseDiTrasporto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ConfiguraDescrizioneSpeseDiTrasporto.UseVisualStyleBackColor = True
        '
        'RitenutaSuSpese
        '
        Me.RitenutaSuSpese.AutoSize = True
        Me.RitenutaSuSpese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RitenutaSuSpese.Enabled = False
        Me.RitenutaSuSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RitenutaSuSpese.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RitenutaSuSpese.Location = New System.Drawing.Point(306, 67)
        Me.RitenutaSuSpese.Name = "RitenutaSuSpese"
        Me.RitenutaSuSpese.Size = New System.Drawing.Size(NumColCarica, NumColScarica)
        Me.RitenutaSuSpese.TabIndex = 201
        Me.RitenutaSuSpese.TabStop = False
        Me.RitenutaSuSpese.UseVisualStyleBackColor = True
        Me.RitenutaSuSpese.Visible = False
        '
        'LabelImportoBollo
        '
        Me.LabelImportoBollo.BackColor = System.Drawing.Color.White
        Me.LabelImportoBollo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelImportoBollo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImportoBollo.ForeColor = System.Drawing.Color.Silver
        Me.LabelImportoBollo.Location = New System.Drawing.Point(224, 40)
        Me.LabelImportoBollo.Name = "LabelImportoBollo"
        Me.LabelImportoBollo.Size = New System.Drawing.Size(78, NumColOrdinaAFornitore)
        Me.LabelImportoBollo.TabIndex = 187
        Me.LabelImportoBollo.Text = "Importo"
        Me.LabelImportoBollo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelImportoAcconto
        '
        Me.LabelImportoAcconto.BackColor = System.Drawing.Color.White
        Me.LabelImportoAcconto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelImportoAcconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImportoAcconto.ForeColor = System.Drawing.Color.Silver
        Me.LabelImportoAcconto.Location = New System.Drawing.Point(224, NumColCarica)
        Me.LabelImportoAcconto.Name = "LabelImportoAcconto"
        Me.LabelImportoAcconto.Size = New System.Drawing.Size(78, NumColOrdinaAFornitore)
        Me.LabelImportoAcconto.TabIndex = 186
        Me.LabelImportoAcconto.Text = "Importo"
        Me.LabelImportoAcconto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelImportoSpese
        '
        Me.LabelImportoSpese.BackColor = System.Drawing.Color.White
        Me.LabelImportoSpese.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelImportoSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImportoSpese.ForeColor = System.Drawing.Color.Silver
        Me.LabelImportoSpese.Location = New System.Drawing.Point(224, 65)
        Me.LabelImportoSpese.Name = "LabelImportoSpese"
        Me.LabelImportoSpese.Size = New System.Drawing.Size(78, NumColOrdinaAFornitore)
        Me.LabelImportoSpese.TabIndex = 185
        Me.LabelImportoSpese.Text = "Importo"
        Me.LabelImportoSpese.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CodicePagamentoAcconto
        '
        Me.CodicePagamentoAcconto.Enabled = False
        Me.CodicePagamentoAcconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamentoAcconto.Location = New System.Drawing.Point(185, NumColArticolo)
        Me.CodicePagamentoAcconto.MaxLength = 255
        Me.CodicePagamentoAcconto.Name = "CodicePagamentoAcconto"
        Me.CodicePagamentoAcconto.ReadOnly = True
        Me.CodicePagamentoAcconto.Size = New System.Drawing.Size(NumColNumeroLotto, NumColPulsanteSu)
        Me.CodicePagamentoAcconto.TabIndex = 179
        Me.CodicePagamentoAcconto.Visible = False
        '
        'PulisciCampiSpese
        '
        Me.PulisciCampiSpese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PulisciCampiSpese.Image = CType(resources.GetObject("PulisciCampiSpese.Image"), System.Drawing.Image)
        Me.PulisciCampiSpese.Location = New System.Drawing.Point(305, 66)
        Me.PulisciCampiSpese.Name = "PulisciCampiSpese"
        Me.PulisciCampiSpese.Size = New System.Drawing.Size(16, 16)
        Me.PulisciCampiSpese.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PulisciCampiSpese.TabIndex = 175
        Me.PulisciCampiSpese.TabStop = False
        '
        'IvaBollo
        '
        Me.IvaBollo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.IvaBollo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaBollo.FormattingEnabled = True
        Me.IvaBollo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.IvaBollo.ItemHeight = NumColCarica
        Me.IvaBollo.Location = New System.Drawing.Point(167, 37)
        Me.IvaBollo.MaxDropDownItems = 30
        Me.IvaBollo.MaxLength = 255
        Me.IvaBollo.Name = "IvaBollo"
        Me.IvaBollo.Size = New System.Drawing.Size(44, NumColImponibile)
        Me.IvaBollo.TabIndex = NumColScarica
        Me.IvaBollo.TabStop = False
        Me.IvaBollo.Visible = False
        '
        'PulisciCampiBollo
        '
        Me.PulisciCampiBollo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PulisciCampiBollo.Image = CType(resources.GetObject("PulisciCampiBollo.Image"), System.Drawing.Image)
        Me.PulisciCampiBollo.Location = New System.Drawing.Point(305, 41)
        Me.PulisciCampiBollo.Name = "PulisciCampiBollo"
        Me.PulisciCampiBollo.Size = New System.Drawing.Size(16, 16)
        Me.PulisciCampiBollo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PulisciCampiBollo.TabIndex = 176
        Me.PulisciCampiBollo.TabStop = False
        '
        'LabelCodiceIvaSpese
        '
        Me.LabelCodiceIvaSpese.BackColor = System.Drawing.Color.White
        Me.LabelCodiceIvaSpese.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceIvaSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceIvaSpese.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceIvaSpese.Location = New System.Drawing.Point(170, 65)
        Me.LabelCodiceIvaSpese.Name = "LabelCodiceIvaSpese"
        Me.LabelCodiceIvaSpese.Size = New System.Drawing.Size(35, NumColOrdinaAFornitore)
        Me.LabelCodiceIvaSpese.TabIndex = 184
        Me.LabelCodiceIvaSpese.Text = "Iva"
        Me.LabelCodiceIvaSpese.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PulisciCampiAcconto
        '
        Me.PulisciCampiAcconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PulisciCampiAcconto.Image = CType(resources.GetObject("PulisciCampiAcconto.Image"), System.Drawing.Image)
        Me.PulisciCampiAcconto.Location = New System.Drawing.Point(305, 16)
        Me.PulisciCampiAcconto.Name = "PulisciCampiAcconto"
        Me.PulisciCampiAcconto.Size = New System.Drawing.Size(16, 16)
        Me.PulisciCampiAcconto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PulisciCampiAcconto.TabIndex = 176
        Me.PulisciCampiAcconto.TabStop = False
        '
        'LabelNumeroBollo
        '
        Me.LabelNumeroBollo.BackColor = System.Drawing.Color.White
        Me.LabelNumeroBollo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelNumeroBollo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroBollo.ForeColor = System.Drawing.Color.Silver
        Me.LabelNumeroBollo.Location = New System.Drawing.Point(99, 40)
        Me.LabelNumeroBollo.Name = "LabelNumeroBollo"
        Me.LabelNumeroBollo.Size = New System.Drawing.Size(122, NumColOrdinaAFornitore)
        Me.LabelNumeroBollo.TabIndex = 183
        Me.LabelNumeroBollo.Text = "N° Bollo ..."
        '
        'LabelDescrizioneBollo
        '
        Me.LabelDescrizioneBollo.BackColor = System.Drawing.Color.White
        Me.LabelDescrizioneBollo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizioneBollo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizioneBollo.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizioneBollo.Location = New System.Drawing.Point(6, 40)
        Me.LabelDescrizioneBollo.Name = "LabelDescrizioneBollo"
        Me.LabelDescrizioneBollo.Size = New System.Drawing.Size(74, NumColOrdinaAFornitore)
        Me.LabelDescrizioneBollo.TabIndex = 181
        Me.LabelDescrizioneBollo.Text = "Bollo ..."
        '
        'LabelDescrizioneAcconto
        '
        Me.LabelDescrizioneAcconto.BackColor = System.Drawing.Color.White
        Me.LabelDescrizioneAcconto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizioneAcconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizioneAcconto.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizioneAcconto.Location = New System.Drawing.Point(6, NumColCarica)
        Me.LabelDescrizioneAcconto.Name = "LabelDescrizioneAcconto"
        Me.LabelDescrizioneAcconto.Size = New System.Drawing.Size(73, NumColOrdinaAFornitore)
        Me.LabelDescrizioneAcconto.TabIndex = 180
        Me.LabelDescrizioneAcconto.Text = "Acconto ..."
        '
        'LabelDescrizioneSpese
        '
        Me.LabelDescrizioneSpese.BackColor = System.Drawing.Color.White
        Me.LabelDescrizioneSpese.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizioneSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizioneSpese.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizioneSpese.Location = New System.Drawing.Point(6, 65)
        Me.LabelDescrizioneSpese.Name = "LabelDescrizioneSpese"
        Me.LabelDescrizioneSpese.Size = New System.Drawing.Size(117, NumColOrdinaAFornitore)
        Me.LabelDescrizioneSpese.TabIndex = 179
        Me.LabelDescrizioneSpese.Text = "Spese ..."
        '
        'IvaSpese
        '
        Me.IvaSpese.BackColor = System.Drawing.Color.White
        Me.IvaSpese.Cursor = System.Windows.Forms.Cursors.Default
        Me.IvaSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaSpese.FormattingEnabled = True
        Me.IvaSpese.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.IvaSpese.IntegralHeight = False
        Me.IvaSpese.ItemHeight = NumColCarica
        Me.IvaSpese.Location = New System.Drawing.Point(167, 62)
        Me.IvaSpese.MaxLength = 255
        Me.IvaSpese.Name = "IvaSpese"
        Me.IvaSpese.Size = New System.Drawing.Size(55, NumColImponibile)
        Me.IvaSpese.TabIndex = 7
        '
        'NumeroBollo
        '
        Me.NumeroBollo.BackColor = System.Drawing.Color.White
        Me.NumeroBollo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.NumeroBollo.Location = New System.Drawing.Point(98, 37)
        Me.NumeroBollo.MaxLength = NumColScarica
        Me.NumeroBollo.Multiline = True
        Me.NumeroBollo.Name = "NumeroBollo"
        Me.NumeroBollo.Size = New System.Drawing.Size(124, NumColImponibile)
        Me.NumeroBollo.TabIndex = 4
        '
        'DescrizioneSpese
        '
        Me.DescrizioneSpese.BackColor = System.Drawing.Color.White
        Me.DescrizioneSpese.Cursor = System.Windows.Forms.Cursors.Default
        Me.DescrizioneSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneSpese.FormattingEnabled = True
        Me.DescrizioneSpese.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescrizioneSpese.IntegralHeight = False
        Me.DescrizioneSpese.ItemHeight = NumColCarica
        Me.DescrizioneSpese.Location = New System.Drawing.Point(5, 62)
        Me.DescrizioneSpese.MaxLength = 255
        Me.DescrizioneSpese.Name = "DescrizioneSpese"
        Me.DescrizioneSpese.Size = New System.Drawing.Size(140, NumColImponibile)
        Me.DescrizioneSpese.TabIndex = 6
        '
        'PagamentoAcconto
        '
        Me.PagamentoAcconto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PagamentoAcconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PagamentoAcconto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PagamentoAcconto.DropDownWidth = 208
        Me.PagamentoAcconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagamentoAcconto.FormattingEnabled = True
        Me.PagamentoAcconto.IntegralHeight = False
        Me.PagamentoAcconto.Location = New System.Drawing.Point(98, NumColEnasarco)
        Me.PagamentoAcconto.Name = "PagamentoAcconto"
        Me.PagamentoAcconto.Size = New System.Drawing.Size(124, NumColImponibile)
        Me.PagamentoAcconto.TabIndex = 1
        '
        'ImportoSpese
        '
        Me.ImportoSpese.BackColor = System.Drawing.Color.White
        Me.ImportoSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportoSpese.Location = New System.Drawing.Point(223, 62)
        Me.ImportoSpese.Multiline = True
        Me.ImportoSpese.Name = "ImportoSpese"
        Me.ImportoSpese.Size = New System.Drawing.Size(80, NumColImponibile)
        Me.ImportoSpese.TabIndex = 8
        Me.ImportoSpese.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImportoAcconto
        '
        Me.ImportoAcconto.BackColor = System.Drawing.Color.White
        Me.ImportoAcconto.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ImportoAcconto.Location = New System.Drawing.Point(223, NumColEnasarco)
        Me.ImportoAcconto.Multiline = True
        Me.ImportoAcconto.Name = "ImportoAcconto"
        Me.ImportoAcconto.Size = New System.Drawing.Size(80, NumColImponibile)
        Me.ImportoAcconto.TabIndex = 2
        Me.ImportoAcconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImportoBollo
        '
        Me.ImportoBollo.BackColor = System.Drawing.Color.White
        Me.ImportoBollo.Font = New System.Drawing.Font("Arial", 9.0!)
    End Sub
End Class
