Partial Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_PrimoAvvio))
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        'Grafico
        '
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.SplineArea
        Series1.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Series1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Series1.Label = "#VALX{N2}"
        Series1.Name = "Vendite"
        Series1.YValuesPerPoint = 6
        Me.Grafico.Series.Add(Series1)
        Me.Grafico.Size = New System.Drawing.Size(1081, 383)
        Me.Grafico.TabIndex = 151
        Me.Grafico.Text = "Chart1"
        '
        'TabPageDocumenti
        '
        Me.TabPageDocumenti.Controls.Add(Me.GroupBoxInfoDocumenti)
        Me.TabPageDocumenti.Location = New System.Drawing.Point(4, 24)
        Me.TabPageDocumenti.Name = "TabPageDocumenti"
        Me.TabPageDocumenti.Size = New System.Drawing.Size(1119, 577)
        Me.TabPageDocumenti.TabIndex = 2
        Me.TabPageDocumenti.Text = "       Documenti       "
        Me.TabPageDocumenti.UseVisualStyleBackColor = True
        '
        'GroupBoxInfoDocumenti
        '
        Me.GroupBoxInfoDocumenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxInfoDocumenti.BackColor = System.Drawing.Color.White
        Me.GroupBoxInfoDocumenti.Controls.Add(Me.GrigliaUltimiDocumenti)
        Me.GroupBoxInfoDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxInfoDocumenti.Location = New System.Drawing.Point(5, 0)
        Me.GroupBoxInfoDocumenti.Name = "GroupBoxInfoDocumenti"
        Me.GroupBoxInfoDocumenti.Size = New System.Drawing.Size(1107, 572)
        Me.GroupBoxInfoDocumenti.TabIndex = 197
        Me.GroupBoxInfoDocumenti.TabStop = False
        '
        'GrigliaUltimiDocumenti
        '
        Me.GrigliaUltimiDocumenti.AllowUserToAddRows = False
        Me.GrigliaUltimiDocumenti.AllowUserToDeleteRows = False
        Me.GrigliaUltimiDocumenti.AllowUserToResizeColumns = False
        Me.GrigliaUltimiDocumenti.AllowUserToResizeRows = False
        Me.GrigliaUltimiDocumenti.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaUltimiDocumenti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaUltimiDocumenti.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaUltimiDocumenti.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GrigliaUltimiDocumenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaUltimiDocumenti.DefaultCellStyle = DataGridViewCellStyle5
        Me.GrigliaUltimiDocumenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaUltimiDocumenti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaUltimiDocumenti.Location = New System.Drawing.Point(3, 9)
        Me.GrigliaUltimiDocumenti.MultiSelect = False
        Me.GrigliaUltimiDocumenti.Name = "GrigliaUltimiDocumenti"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaUltimiDocumenti.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.GrigliaUltimiDocumenti.RowHeadersVisible = False
        Me.GrigliaUltimiDocumenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaUltimiDocumenti.Size = New System.Drawing.Size(1102, 560)
        Me.GrigliaUltimiDocumenti.TabIndex = 191
        Me.GrigliaUltimiDocumenti.TabStop = False
        '
        'TabPageScadenze
        '
        Me.TabPageScadenze.Controls.Add(Me.GroupBoxInfoScadenze)
        Me.TabPageScadenze.Location = New System.Drawing.Point(4, 24)
        Me.TabPageScadenze.Name = "TabPageScadenze"
        Me.TabPageScadenze.Size = New System.Drawing.Size(1119, 577)
        Me.TabPageScadenze.TabIndex = 3
        Me.TabPageScadenze.Text = "       Scadenze       "
        Me.TabPageScadenze.UseVisualStyleBackColor = True
        '
        'GroupBoxInfoScadenze
        '
        Me.GroupBoxInfoScadenze.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxInfoScadenze.BackColor = System.Drawing.Color.White
        Me.GroupBoxInfoScadenze.Controls.Add(Me.GrigliaScadenze)
        Me.GroupBoxInfoScadenze.Controls.Add(Me.Label1)
        Me.GroupBoxInfoScadenze.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxInfoScadenze.Location = New System.Drawing.Point(5, 0)
        Me.GroupBoxInfoScadenze.Name = "GroupBoxInfoScadenze"
        Me.GroupBoxInfoScadenze.Size = New System.Drawing.Size(1107, 572)
        Me.GroupBoxInfoScadenze.TabIndex = 2
        Me.GroupBoxInfoScadenze.TabStop = False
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
        Me.GrigliaScadenze.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaScadenze.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.GrigliaScadenze.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaScadenze.DefaultCellStyle = DataGridViewCellStyle13
        Me.GrigliaScadenze.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaScadenze.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaScadenze.Location = New System.Drawing.Point(3, 9)
        Me.GrigliaScadenze.MultiSelect = False
        Me.GrigliaScadenze.Name = "GrigliaScadenze"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaScadenze.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.GrigliaScadenze.RowHeadersVisible = False
        Me.GrigliaScadenze.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaScadenze.Size = New System.Drawing.Size(1102, 560)
        Me.GrigliaScadenze.TabIndex = 191
        Me.GrigliaScadenze.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(343, 14)
        Me.Label1.TabIndex = 190
        Me.Label1.Text = "(debiti scaduti ed in scadenza nei prossimi 7 giorni / crediti scaduti)"
        Me.Label1.Visible = False
        '
        'TabPageSottoscorta
        '
        Me.TabPageSottoscorta.Controls.Add(Me.GroupBoxInfoSottoScorta)
        Me.TabPageSottoscorta.Controls.Add(Me.GroupBox16)
        Me.TabPageSottoscorta.Controls.Add(Me.GroupBoxCampiRinominabili)
        Me.TabPageSottoscorta.Controls.Add(Me.GroupBox17)
        Me.TabPageSottoscorta.Location = New System.Drawing.Point(4, 24)
        Me.TabPageSottoscorta.Name = "TabPageSottoscorta"
        Me.TabPageSottoscorta.Size = New System.Drawing.Size(1119, 577)
        Me.TabPageSottoscorta.TabIndex = 4
        Me.TabPageSottoscorta.Text = "      Sottoscorta      "
        Me.TabPageSottoscorta.UseVisualStyleBackColor = True
        '
        'GroupBoxInfoSottoScorta
        '
        Me.GroupBoxInfoSottoScorta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxInfoSottoScorta.BackColor = System.Drawing.Color.White
        Me.GroupBoxInfoSottoScorta.Controls.Add(Me.GrigliaSottoScorta)
        Me.GroupBoxInfoSottoScorta.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxInfoSottoScorta.Location = New System.Drawing.Point(168, 0)
        Me.GroupBoxInfoSottoScorta.Name = "GroupBoxInfoSottoScorta"
        Me.GroupBoxInfoSottoScorta.Size = New System.Drawing.Size(944, 572)
        Me.GroupBoxInfoSottoScorta.TabIndex = 196
        Me.GroupBoxInfoSottoScorta.TabStop = False
        '
        'GrigliaSottoScorta
        '
        Me.GrigliaSottoScorta.AllowUserToAddRows = False
        Me.GrigliaSottoScorta.AllowUserToDeleteRows = False
        Me.GrigliaSottoScorta.AllowUserToResizeColumns = False
        Me.GrigliaSottoScorta.AllowUserToResizeRows = False
        Me.GrigliaSottoScorta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaSottoScorta.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaSottoScorta.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaSottoScorta.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.GrigliaSottoScorta.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaSottoScorta.DefaultCellStyle = DataGridViewCellStyle16
        Me.GrigliaSottoScorta.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaSottoScorta.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaSottoScorta.Location = New System.Drawing.Point(3, 9)
        Me.GrigliaSottoScorta.MultiSelect = False
        Me.GrigliaSottoScorta.Name = "GrigliaSottoScorta"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaSottoScorta.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.GrigliaSottoScorta.RowHeadersVisible = False
        Me.GrigliaSottoScorta.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaSottoScorta.Size = New System.Drawing.Size(939, 560)
        Me.GrigliaSottoScorta.TabIndex = 191
        Me.GrigliaSottoScorta.TabStop = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.LabelDescrizione)
        Me.GroupBox16.Controls.Add(Me.LabelCodice)
        Me.GroupBox16.Controls.Add(Me.CercaIniziali)
        Me.GroupBox16.Controls.Add(Me.Descrizione)
        Me.GroupBox16.Controls.Add(Me.Codice)
        Me.GroupBox16.Controls.Add(Me.CercaEsatta)
        Me.GroupBox16.Controls.Add(Me.CercaInQualunqueParte)
        Me.GroupBox16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(160, 118)
        Me.GroupBox16.TabIndex = 207
        Me.GroupBox16.TabStop = False
        '
        'LabelDescrizione
        '
        Me.LabelDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizione.BackColor = System.Drawing.Color.White
        Me.LabelDescrizione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizione.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizione.Location = New System.Drawing.Point(3, 32)
        Me.LabelDescrizione.Name = "LabelDescrizione"
        Me.LabelDescrizione.Size = New System.Drawing.Size(151, 18)
        Me.LabelDescrizione.TabIndex = 42
        Me.LabelDescrizione.Text = "Descrizione ..."
        Me.LabelDescrizione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCodice
        '
        Me.LabelCodice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodice.BackColor = System.Drawing.Color.White
        Me.LabelCodice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodice.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodice.Location = New System.Drawing.Point(3, 10)
        Me.LabelCodice.Name = "LabelCodice"
        Me.LabelCodice.Size = New System.Drawing.Size(151, 18)
        Me.LabelCodice.TabIndex = 41
        Me.LabelCodice.Text = "Codice ..."
        Me.LabelCodice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CercaIniziali
        '
        Me.CercaIniziali.AutoSize = True
        Me.CercaIniziali.Checked = True
        Me.CercaIniziali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaIniziali.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaIniziali.ForeColor = System.Drawing.Color.Black
        Me.CercaIniziali.Location = New System.Drawing.Point(6, 57)
        Me.CercaIniziali.Name = "CercaIniziali"
        Me.CercaIniziali.Size = New System.Drawing.Size(80, 18)
        Me.CercaIniziali.TabIndex = 4
        Me.CercaIniziali.TabStop = True
        Me.CercaIniziali.Text = "... da iniziali"
        Me.CercaIniziali.UseVisualStyleBackColor = True
        '
        'Descrizione
        '
        Me.Descrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Descrizione.BackColor = System.Drawing.Color.White
        Me.Descrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione.Location = New System.Drawing.Point(2, 31)
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Size = New System.Drawing.Size(156, 21)
        Me.Descrizione.TabIndex = 1
        '
        'Codice
        '
        Me.Codice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Codice.BackColor = System.Drawing.Color.White
        Me.Codice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Codice.Location = New System.Drawing.Point(2, 9)
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(156, 21)
        Me.Codice.TabIndex = 0
        '
        'CercaEsatta
        '
        Me.CercaEsatta.AutoSize = True
        Me.CercaEsatta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaEsatta.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaEsatta.ForeColor = System.Drawing.Color.Black
        Me.CercaEsatta.Location = New System.Drawing.Point(6, 75)
        Me.CercaEsatta.Name = "CercaEsatta"
        Me.CercaEsatta.Size = New System.Drawing.Size(146, 18)
        Me.CercaEsatta.TabIndex = 8
        Me.CercaEsatta.Text = "... corrispondenza esatta"
        Me.CercaEsatta.UseVisualStyleBackColor = True
        '
        'CercaInQualunqueParte
        '
        Me.CercaInQualunqueParte.AutoSize = True
        Me.CercaInQualunqueParte.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaInQualunqueParte.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaInQualunqueParte.ForeColor = System.Drawing.Color.Black
        Me.CercaInQualunqueParte.Location = New System.Drawing.Point(6, 93)
        Me.CercaInQualunqueParte.Name = "CercaInQualunqueParte"
        Me.CercaInQualunqueParte.Size = New System.Drawing.Size(126, 18)
        Me.CercaInQualunqueParte.TabIndex = 5
        Me.CercaInQualunqueParte.Text = "... in qualunque parte"
        Me.CercaInQualunqueParte.UseVisualStyleBackColor = True
        '
        'GroupBoxCampiRinominabili
        '
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo1)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo1)
        Me.GroupBoxCampiRinominabili.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCampiRinominabili.Location = New System.Drawing.Point(5, 112)
        Me.GroupBoxCampiRinominabili.Name = "GroupBoxCampiRinominabili"
        Me.GroupBoxCampiRinominabili.Size = New System.Drawing.Size(160, 107)
        Me.GroupBoxCampiRinominabili.TabIndex = 208
        Me.GroupBoxCampiRinominabili.TabStop = False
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
        Me.LabelCampo4.Size = New System.Drawing.Size(134, 18)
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
        Me.Campo4.Size = New System.Drawing.Size(156, 23)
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
        Me.LabelCampo3.Size = New System.Drawing.Size(134, 18)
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
        Me.LabelCampo2.Size = New System.Drawing.Size(134, 18)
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
        Me.LabelCampo1.Size = New System.Drawing.Size(134, 18)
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
        Me.Campo3.Size = New System.Drawing.Size(156, 23)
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
        Me.Campo2.Size = New System.Drawing.Size(156, 23)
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
        Me.Campo1.Size = New System.Drawing.Size(156, 23)
        Me.Campo1.TabIndex = 0
        '
        'GroupBox17
        '
        Me.GroupBox17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox17.Controls.Add(Me.SelTutti)
        Me.GroupBox17.Controls.Add(Me.DeselTutti)
        Me.GroupBox17.Controls.Add(Me.CreaOrdine)
        Me.GroupBox17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(5, 215)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(160, 357)
        Me.GroupBox17.TabIndex = 209
        Me.GroupBox17.TabStop = False
        '
        'SelTutti
        '
        Me.SelTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelTutti.AutoSize = True
        Me.SelTutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelTutti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelTutti.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.SelTutti.LinkColor = System.Drawing.Color.MediumBlue
        Me.SelTutti.Location = New System.Drawing.Point(59, 313)
        Me.SelTutti.Name = "SelTutti"
        Me.SelTutti.Size = New System.Drawing.Size(97, 15)
        Me.SelTutti.TabIndex = 206
        Me.SelTutti.TabStop = True
        Me.SelTutti.Text = "Seleziona Tutti »"
        '
        'DeselTutti
        '
        Me.DeselTutti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeselTutti.AutoSize = True
        Me.DeselTutti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeselTutti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeselTutti.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.DeselTutti.LinkColor = System.Drawing.Color.MediumBlue
        Me.DeselTutti.Location = New System.Drawing.Point(44, 333)
        Me.DeselTutti.Name = "DeselTutti"
        Me.DeselTutti.Size = New System.Drawing.Size(112, 15)
        Me.DeselTutti.TabIndex = 207
        Me.DeselTutti.TabStop = True
        Me.DeselTutti.Text = "Deseleziona Tutti »"
        '
        'CreaOrdine
        '
        Me.CreaOrdine.AutoSize = True
        Me.CreaOrdine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaOrdine.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaOrdine.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.CreaOrdine.LinkColor = System.Drawing.Color.MediumBlue
        Me.CreaOrdine.Location = New System.Drawing.Point(3, 14)
        Me.CreaOrdine.Name = "CreaOrdine"
        Me.CreaOrdine.Size = New System.Drawing.Size(94, 15)
        Me.CreaOrdine.TabIndex = 205
        Me.CreaOrdine.TabStop = True
        Me.CreaOrdine.Text = "Crea ordine ... »"
        '
        'TabPageMemo
        '
        Me.TabPageMemo.Controls.Add(Me.GroupBox2)
        Me.TabPageMemo.Controls.Add(Me.GroupBox3)
        Me.TabPageMemo.Location = New System.Drawing.Point(4, 24)
        Me.TabPageMemo.Name = "TabPageMemo"
        Me.TabPageMemo.Size = New System.Drawing.Size(1119, 577)
        Me.TabPageMemo.TabIndex = 5
        Me.TabPageMemo.Text = "      Memo      "
        Me.TabPageMemo.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.GrigliaMemo)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(168, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(944, 572)
        Me.GroupBox2.TabIndex = 197
        Me.GroupBox2.TabStop = False
        '
        'GrigliaMemo
        '
        Me.GrigliaMemo.AllowUserToAddRows = False
        Me.GrigliaMemo.AllowUserToDeleteRows = False
        Me.GrigliaMemo.AllowUserToResizeColumns = False
        Me.GrigliaMemo.AllowUserToResizeRows = False
        Me.GrigliaMemo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaMemo.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaMemo.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaMemo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaMemo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaMemo.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaMemo.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaMemo.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaMemo.Location = New System.Drawing.Point(3, 9)
        Me.GrigliaMemo.MultiSelect = False
        Me.GrigliaMemo.Name = "GrigliaMemo"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaMemo.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GrigliaMemo.RowHeadersVisible = False
        Me.GrigliaMemo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaMemo.Size = New System.Drawing.Size(939, 560)
        Me.GrigliaMemo.TabIndex = 191
        Me.GrigliaMemo.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ImmagineAllegatoBianca2)
        Me.GroupBox3.Controls.Add(Me.Panel10)
        Me.GroupBox3.Controls.Add(Me.ImmagineAllegatoBianca)
        Me.GroupBox3.Controls.Add(Me.SoloMemoEseguite)
        Me.GroupBox3.Controls.Add(Me.ImmagineAllegato)
        Me.GroupBox3.Controls.Add(Me.SoloMemoDaEseguire)
        Me.GroupBox3.Controls.Add(Me.TutteMemo)
        Me.GroupBox3.Controls.Add(Me.CreaMemo)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 572)
        Me.GroupBox3.TabIndex = 206
        Me.GroupBox3.TabStop = False
        '
        'ImmagineAllegatoBianca2
        '
        Me.ImmagineAllegatoBianca2.BackColor = System.Drawing.Color.White
        Me.ImmagineAllegatoBianca2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineAllegatoBianca2.Image = CType(resources.GetObject("ImmagineAllegatoBianca2.Image"), System.Drawing.Image)
        Me.ImmagineAllegatoBianca2.Location = New System.Drawing.Point(96, 192)
        Me.ImmagineAllegatoBianca2.Name = "ImmagineAllegatoBianca2"
        Me.ImmagineAllegatoBianca2.Size = New System.Drawing.Size(15, 15)
        Me.ImmagineAllegatoBianca2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegatoBianca2.TabIndex = 261
        Me.ImmagineAllegatoBianca2.TabStop = False
        Me.ImmagineAllegatoBianca2.Visible = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel10.Location = New System.Drawing.Point(8, 33)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(145, 6)
        Me.Panel10.TabIndex = 303
        Me.Panel10.Visible = False
        '
        'ImmagineAllegatoBianca
        '
        Me.ImmagineAllegatoBianca.BackColor = System.Drawing.Color.White
        Me.ImmagineAllegatoBianca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineAllegatoBianca.Image = CType(resources.GetObject("ImmagineAllegatoBianca.Image"), System.Drawing.Image)
        Me.ImmagineAllegatoBianca.Location = New System.Drawing.Point(96, 171)
        Me.ImmagineAllegatoBianca.Name = "ImmagineAllegatoBianca"
        Me.ImmagineAllegatoBianca.Size = New System.Drawing.Size(15, 15)
        Me.ImmagineAllegatoBianca.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegatoBianca.TabIndex = 260
        Me.ImmagineAllegatoBianca.TabStop = False
        Me.ImmagineAllegatoBianca.Visible = False
        '
        'SoloMemoEseguite
        '
        Me.SoloMemoEseguite.AutoSize = True
        Me.SoloMemoEseguite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloMemoEseguite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloMemoEseguite.Location = New System.Drawing.Point(9, 46)
        Me.SoloMemoEseguite.Name = "SoloMemoEseguite"
        Me.SoloMemoEseguite.Size = New System.Drawing.Size(90, 18)
        Me.SoloMemoEseguite.TabIndex = 208
        Me.SoloMemoEseguite.Text = "Solo eseguite"
        Me.SoloMemoEseguite.UseVisualStyleBackColor = True
        '
        'ImmagineAllegato
        '
        Me.ImmagineAllegato.BackColor = System.Drawing.Color.White
        Me.ImmagineAllegato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineAllegato.Image = CType(resources.GetObject("ImmagineAllegato.Image"), System.Drawing.Image)
        Me.ImmagineAllegato.Location = New System.Drawing.Point(96, 146)
        Me.ImmagineAllegato.Name = "ImmagineAllegato"
        Me.ImmagineAllegato.Size = New System.Drawing.Size(15, 15)
        Me.ImmagineAllegato.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegato.TabIndex = 259
        Me.ImmagineAllegato.TabStop = False
        Me.ImmagineAllegato.Visible = False
        '
        'SoloMemoDaEseguire
        '
        Me.SoloMemoDaEseguire.AutoSize = True
        Me.SoloMemoDaEseguire.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloMemoDaEseguire.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloMemoDaEseguire.Location = New System.Drawing.Point(9, 65)
        Me.SoloMemoDaEseguire.Name = "SoloMemoDaEseguire"
        Me.SoloMemoDaEseguire.Size = New System.Drawing.Size(106, 18)
        Me.SoloMemoDaEseguire.TabIndex = 207
        Me.SoloMemoDaEseguire.Text = "Solo da eseguire"
        Me.SoloMemoDaEseguire.UseVisualStyleBackColor = True
        '
        'TutteMemo
        '
        Me.TutteMemo.AutoSize = True
        Me.TutteMemo.Checked = True
        Me.TutteMemo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TutteMemo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TutteMemo.Location = New System.Drawing.Point(9, 84)
        Me.TutteMemo.Name = "TutteMemo"
        Me.TutteMemo.Size = New System.Drawing.Size(49, 18)
        Me.TutteMemo.TabIndex = 206
        Me.TutteMemo.TabStop = True
        Me.TutteMemo.Text = "Tutte"
        Me.TutteMemo.UseVisualStyleBackColor = True
        '
        'CreaMemo
        '
        Me.CreaMemo.AutoSize = True
        Me.CreaMemo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaMemo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaMemo.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.CreaMemo.LinkColor = System.Drawing.Color.MediumBlue
        Me.CreaMemo.Location = New System.Drawing.Point(6, 12)
        Me.CreaMemo.Name = "CreaMemo"
        Me.CreaMemo.Size = New System.Drawing.Size(131, 15)
        Me.CreaMemo.TabIndex = 205
        Me.CreaMemo.TabStop = True
        Me.CreaMemo.Text = "Crea nuova memo ... »"
        '
        'TabPageAutomezzi
        '
        Me.TabPageAutomezzi.Controls.Add(Me.GroupBox7)
        Me.TabPageAutomezzi.Location = New System.Drawing.Point(4, 24)
        Me.TabPageAutomezzi.Name = "TabPageAutomezzi"
        Me.TabPageAutomezzi.Size = New System.Drawing.Size(1119, 577)
        Me.TabPageAutomezzi.TabIndex = 6
        Me.TabPageAutomezzi.Text = "      Automezzi      "
        Me.TabPageAutomezzi.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.BackColor = System.Drawing.Color.White
        Me.GroupBox7.Controls.Add(Me.GrigliaScadenzeAutomezziAziendali)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(1107, 572)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        '
        'GrigliaScadenzeAutomezziAziendali
        '
        Me.GrigliaScadenzeAutomezziAziendali.AllowUserToAddRows = False
        Me.GrigliaScadenzeAutomezziAziendali.AllowUserToDeleteRows = False
        Me.GrigliaScadenzeAutomezziAziendali.AllowUserToResizeColumns = False
        Me.GrigliaScadenzeAutomezziAziendali.AllowUserToResizeRows = False
        Me.GrigliaScadenzeAutomezziAziendali.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaScadenzeAutomezziAziendali.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaScadenzeAutomezziAziendali.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaScadenzeAutomezziAziendali.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.GrigliaScadenzeAutomezziAziendali.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaScadenzeAutomezziAziendali.DefaultCellStyle = DataGridViewCellStyle8
        Me.GrigliaScadenzeAutomezziAziendali.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaScadenzeAutomezziAziendali.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaScadenzeAutomezziAziendali.Location = New System.Drawing.Point(3, 9)
        Me.GrigliaScadenzeAutomezziAziendali.MultiSelect = False
        Me.GrigliaScadenzeAutomezziAziendali.Name = "GrigliaScadenzeAutomezziAziendali"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaScadenzeAutomezziAziendali.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.GrigliaScadenzeAutomezziAziendali.RowHeadersVisible = False
        Me.GrigliaScadenzeAutomezziAziendali.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaScadenzeAutomezziAziendali.Size = New System.Drawing.Size(1102, 560)
        Me.GrigliaScadenzeAutomezziAziendali.TabIndex = 191
        Me.GrigliaScadenzeAutomezziAziendali.TabStop = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.White
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 105)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(343, 14)
        Me.Label34.TabIndex = 190
        Me.Label34.Text = "(debiti scaduti ed in scadenza nei prossimi 7 giorni / crediti scaduti)"
        Me.Label34.Visible = False
        '
        'TabPageLavagna
        '
        Me.TabPageLavagna.Controls.Add(Me.Panel12)
        Me.TabPageLavagna.Location = New System.Drawing.Point(4, 24)
        Me.TabPageLavagna.Name = "TabPageLavagna"
        Me.TabPageLavagna.Size = New System.Drawing.Size(1119, 577)
        Me.TabPageLavagna.TabIndex = 7
        Me.TabPageLavagna.Text = "   Lavagna   "
        Me.TabPageLavagna.UseVisualStyleBackColor = True
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel12.Controls.Add(Me.PanelCorpo)
        Me.Panel12.Location = New System.Drawing.Point(9, 10)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1100, 558)
        Me.Panel12.TabIndex = 286
        '
        'PanelCorpo
        '
        Me.PanelCorpo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelCorpo.BackColor = System.Drawing.Color.White
        Me.PanelCorpo.Controls.Add(Me.TerminaSessione2)
        Me.PanelCorpo.Controls.Add(Me.LabelDataUltimaModificaLavagna)
        Me.PanelCorpo.Controls.Add(Me.TerminaSessione)
        Me.PanelCorpo.Controls.Add(Me.ToolStrip1)
        Me.PanelCorpo.Controls.Add(Me.ApriNuovoDocumentoIngressoSelezionato)
        Me.PanelCorpo.Controls.Add(Me.ApriNuovoDocumentoSelezionato)
        Me.PanelCorpo.Controls.Add(Me.Lavagna)
        Me.PanelCorpo.Location = New System.Drawing.Point(7, 5)
        Me.PanelCorpo.Name = "PanelCorpo"
        Me.PanelCorpo.Size = New System.Drawing.Size(1085, 545)
        Me.PanelCorpo.TabIndex = 255
        '
        'TerminaSessione2
        '
        Me.TerminaSessione2.Location = New System.Drawing.Point(403, 137)
        Me.TerminaSessione2.Name = "TerminaSessione2"
        Me.TerminaSessione2.Size = New System.Drawing.Size(214, 28)
        Me.TerminaSessione2.TabIndex = 293
        Me.TerminaSessione2.Text = "TerminaSessione2"
        Me.TerminaSessione2.UseVisualStyleBackColor = True
        Me.TerminaSessione2.Visible = False
        '
        'LabelDataUltimaModificaLavagna
        '
        Me.LabelDataUltimaModificaLavagna.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDataUltimaModificaLavagna.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelDataUltimaModificaLavagna.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDataUltimaModificaLavagna.ForeColor = System.Drawing.Color.Silver
        Me.LabelDataUltimaModificaLavagna.Location = New System.Drawing.Point(739, 3)
        Me.LabelDataUltimaModificaLavagna.Name = "LabelDataUltimaModificaLavagna"
        Me.LabelDataUltimaModificaLavagna.Size = New System.Drawing.Size(340, 16)
        Me.LabelDataUltimaModificaLavagna.TabIndex = 260
        Me.LabelDataUltimaModificaLavagna.Text = "Data ultima modifica:"
        Me.LabelDataUltimaModificaLavagna.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelDataUltimaModificaLavagna.Visible = False
        '
        'TerminaSessione
        '
        Me.TerminaSessione.Location = New System.Drawing.Point(403, 108)
        Me.TerminaSessione.Name = "TerminaSessione"
        Me.TerminaSessione.Size = New System.Drawing.Size(214, 28)
        Me.TerminaSessione.TabIndex = 292
        Me.TerminaSessione.Text = "TerminaSessione"
        Me.TerminaSessione.UseVisualStyleBackColor = True
        Me.TerminaSessione.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
    End Sub

End Class
