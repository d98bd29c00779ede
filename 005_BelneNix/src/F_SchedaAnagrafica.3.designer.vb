Partial Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SchedaAnagrafica))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label52.Text = "Cap / Comune /Naz:"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Location = New System.Drawing.Point(2, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(577, 14)
        Me.Label23.TabIndex = 27
        Me.Label23.Text = "Banca"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'CodiceBancaAssociata
        Me.CodiceBancaAssociata.BackColor = System.Drawing.Color.White
        Me.CodiceBancaAssociata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceBancaAssociata.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceBancaAssociata.FormattingEnabled = True
        Me.CodiceBancaAssociata.IntegralHeight = False
        Me.CodiceBancaAssociata.Location = New System.Drawing.Point(121, 90)
        Me.CodiceBancaAssociata.Name = "CodiceBancaAssociata"
        Me.CodiceBancaAssociata.Size = New System.Drawing.Size(77, 23)
        Me.CodiceBancaAssociata.TabIndex = 20
        'BicAssociata
        Me.BicAssociata.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BicAssociata.Enabled = False
        Me.BicAssociata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BicAssociata.Location = New System.Drawing.Point(1613, 503)
        Me.BicAssociata.MaxLength = 255
        Me.BicAssociata.Name = "BicAssociata"
        Me.BicAssociata.Size = New System.Drawing.Size(188, 21)
        Me.BicAssociata.TabIndex = 24
        Me.BicAssociata.Visible = False
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(18, 94)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(101, 15)
        Me.Label32.TabIndex = 21
        Me.Label32.Text = "Banca Associata:"
        'IbanAssociata
        Me.IbanAssociata.BackColor = System.Drawing.Color.WhiteSmoke
        Me.IbanAssociata.Enabled = False
        Me.IbanAssociata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IbanAssociata.Location = New System.Drawing.Point(1343, 503)
        Me.IbanAssociata.MaxLength = 255
        Me.IbanAssociata.Name = "IbanAssociata"
        Me.IbanAssociata.Size = New System.Drawing.Size(269, 21)
        Me.IbanAssociata.TabIndex = 20
        Me.IbanAssociata.Visible = False
        'AgenziaAssociata
        Me.AgenziaAssociata.BackColor = System.Drawing.Color.WhiteSmoke
        Me.AgenziaAssociata.Enabled = False
        Me.AgenziaAssociata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgenziaAssociata.Location = New System.Drawing.Point(1343, 481)
        Me.AgenziaAssociata.MaxLength = 255
        Me.AgenziaAssociata.Name = "AgenziaAssociata"
        Me.AgenziaAssociata.Size = New System.Drawing.Size(458, 21)
        Me.AgenziaAssociata.TabIndex = 19
        Me.AgenziaAssociata.Visible = False
        'BancaAssociata
        Me.BancaAssociata.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BancaAssociata.Enabled = False
        Me.BancaAssociata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BancaAssociata.Location = New System.Drawing.Point(199, 90)
        Me.BancaAssociata.MaxLength = 255
        Me.BancaAssociata.Multiline = True
        Me.BancaAssociata.Name = "BancaAssociata"
        Me.BancaAssociata.Size = New System.Drawing.Size(360, 23)
        Me.BancaAssociata.TabIndex = 18
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(46, 71)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(73, 15)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Note banca:"
        'NoteBanca
        Me.NoteBanca.BackColor = System.Drawing.Color.White
        Me.NoteBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBanca.Location = New System.Drawing.Point(121, 68)
        Me.NoteBanca.MaxLength = 255
        Me.NoteBanca.Name = "NoteBanca"
        Me.NoteBanca.Size = New System.Drawing.Size(458, 21)
        Me.NoteBanca.TabIndex = 4
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(59, 49)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(60, 15)
        Me.Label29.TabIndex = 15
        Me.Label29.Text = "Iban / Bic:"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(23, 27)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 15)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Banca / Agenzia:"
        'Bic
        Me.Bic.BackColor = System.Drawing.Color.White
        Me.Bic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bic.Location = New System.Drawing.Point(426, 46)
        Me.Bic.MaxLength = 255
        Me.Bic.Name = "Bic"
        Me.Bic.Size = New System.Drawing.Size(153, 21)
        Me.Bic.TabIndex = 3
        'Iban
        Me.Iban.BackColor = System.Drawing.Color.White
        Me.Iban.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Iban.Location = New System.Drawing.Point(121, 46)
        Me.Iban.MaxLength = 255
        Me.Iban.Name = "Iban"
        Me.Iban.Size = New System.Drawing.Size(304, 21)
        Me.Iban.TabIndex = 2
        'Agenzia
        Me.Agenzia.BackColor = System.Drawing.Color.White
        Me.Agenzia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agenzia.Location = New System.Drawing.Point(426, 24)
        Me.Agenzia.MaxLength = 255
        Me.Agenzia.Name = "Agenzia"
        Me.Agenzia.Size = New System.Drawing.Size(153, 21)
        Me.Agenzia.TabIndex = 1
        'Banca
        Me.Banca.BackColor = System.Drawing.Color.White
        Me.Banca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Banca.Location = New System.Drawing.Point(121, 24)
        Me.Banca.MaxLength = 255
        Me.Banca.Name = "Banca"
        Me.Banca.Size = New System.Drawing.Size(304, 21)
        Me.Banca.TabIndex = 0
        'CodiceIva
        Me.CodiceIva.BackColor = System.Drawing.Color.White
        Me.CodiceIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIva.FormattingEnabled = True
        Me.CodiceIva.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceIva.IntegralHeight = False
        Me.CodiceIva.ItemHeight = 15
        Me.CodiceIva.Items.AddRange(New Object() {"", "Acquisto", "Vendita 1", "Vendita 2", "Vendita 3", "Vendita 4", "Vendita 5"})
        Me.CodiceIva.Location = New System.Drawing.Point(121, 51)
        Me.CodiceIva.MaxLength = 255
        Me.CodiceIva.Name = "CodiceIva"
        Me.CodiceIva.Size = New System.Drawing.Size(52, 23)
        Me.CodiceIva.TabIndex = 2
        'Sconto2
        Me.Sconto2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sconto2.Location = New System.Drawing.Point(426, 8)
        Me.Sconto2.MaxLength = 5
        Me.Sconto2.Multiline = True
        Me.Sconto2.Name = "Sconto2"
        Me.Sconto2.Size = New System.Drawing.Size(52, 23)
        Me.Sconto2.TabIndex = 6
        Me.Sconto2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto2.Visible = False
        'Sconto1
        Me.Sconto1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sconto1.Location = New System.Drawing.Point(373, 8)
        Me.Sconto1.MaxLength = 5
        Me.Sconto1.Multiline = True
        Me.Sconto1.Name = "Sconto1"
        Me.Sconto1.Size = New System.Drawing.Size(52, 23)
        Me.Sconto1.TabIndex = 5
        Me.Sconto1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto1.Visible = False
        'Listino
        Me.Listino.BackColor = System.Drawing.Color.White
        Me.Listino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Listino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Listino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Listino.FormattingEnabled = True
        Me.Listino.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Listino.IntegralHeight = False
        Me.Listino.ItemHeight = 15
        Me.Listino.Items.AddRange(New Object() {"", "Acquisto", "Vendita 1", "Vendita 2", "Vendita 3", "Vendita 4", "Vendita 5"})
        Me.Listino.Location = New System.Drawing.Point(121, 76)
        Me.Listino.MaxLength = 255
        Me.Listino.Name = "Listino"
        Me.Listino.Size = New System.Drawing.Size(352, 23)
        Me.Listino.TabIndex = 4
        'Pagamento
        Me.Pagamento.BackColor = System.Drawing.Color.White
        Me.Pagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Pagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagamento.FormattingEnabled = True
        Me.Pagamento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Pagamento.IntegralHeight = False
        Me.Pagamento.ItemHeight = 15
        Me.Pagamento.Location = New System.Drawing.Point(174, 26)
        Me.Pagamento.MaxLength = 255
        Me.Pagamento.Name = "Pagamento"
        Me.Pagamento.Size = New System.Drawing.Size(405, 23)
        Me.Pagamento.TabIndex = 1
        'CodicePagamento
        Me.CodicePagamento.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodicePagamento.Cursor = System.Windows.Forms.Cursors.Default
        Me.CodicePagamento.Enabled = False
        Me.CodicePagamento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamento.Location = New System.Drawing.Point(121, 26)
        Me.CodicePagamento.MaxLength = 255
        Me.CodicePagamento.Multiline = True
        Me.CodicePagamento.Name = "CodicePagamento"
        Me.CodicePagamento.ReadOnly = True
        Me.CodicePagamento.Size = New System.Drawing.Size(52, 23)
        Me.CodicePagamento.TabIndex = 0
        Me.CodicePagamento.TabStop = False
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(45, 29)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(74, 15)
        Me.Label38.TabIndex = 23
        Me.Label38.Text = "Pagamento:"
        'GrigliaTipologiaAnagrafica
        Me.GrigliaTipologiaAnagrafica.AllowUserToAddRows = False
        Me.GrigliaTipologiaAnagrafica.AllowUserToDeleteRows = False
        Me.GrigliaTipologiaAnagrafica.AllowUserToResizeColumns = False
        Me.GrigliaTipologiaAnagrafica.AllowUserToResizeRows = False
        Me.GrigliaTipologiaAnagrafica.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaTipologiaAnagrafica.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaTipologiaAnagrafica.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaTipologiaAnagrafica.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaTipologiaAnagrafica.ColumnHeadersVisible = False
        Me.GrigliaTipologiaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaTipologiaAnagrafica.DefaultCellStyle = DataGridViewCellStyle7
        Me.GrigliaTipologiaAnagrafica.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaTipologiaAnagrafica.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaTipologiaAnagrafica.Location = New System.Drawing.Point(2, 26)
        Me.GrigliaTipologiaAnagrafica.Name = "GrigliaTipologiaAnagrafica"
        Me.GrigliaTipologiaAnagrafica.RowHeadersVisible = False
        Me.GrigliaTipologiaAnagrafica.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaTipologiaAnagrafica.Size = New System.Drawing.Size(181, 94)
        Me.GrigliaTipologiaAnagrafica.TabIndex = 2
        Me.GrigliaTipologiaAnagrafica.TabStop = False
        'Griglia
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle8
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 178)
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(577, 163)
        Me.Griglia.TabIndex = 146
        Me.Griglia.TabStop = False
        'StatoDestinazione
        Me.StatoDestinazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.StatoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatoDestinazione.Location = New System.Drawing.Point(121, 93)
        Me.StatoDestinazione.MaxLength = 255
        Me.StatoDestinazione.Name = "StatoDestinazione"
        Me.StatoDestinazione.Size = New System.Drawing.Size(215, 21)
        Me.StatoDestinazione.TabIndex = 6
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(22, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(97, 15)
        Me.Label25.TabIndex = 180
        Me.Label25.Text = "Denominazione:"
        'IndirizzoDestinazione
        Me.IndirizzoDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IndirizzoDestinazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.IndirizzoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoDestinazione.Location = New System.Drawing.Point(121, 49)
        Me.IndirizzoDestinazione.MaxLength = 255
        Me.IndirizzoDestinazione.Name = "IndirizzoDestinazione"
        Me.IndirizzoDestinazione.Size = New System.Drawing.Size(385, 21)
        Me.IndirizzoDestinazione.TabIndex = 2
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(83, 142)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(36, 15)
        Me.Label42.TabIndex = 191
        Me.Label42.Text = "Note:"
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(65, 52)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(54, 15)
        Me.Label43.TabIndex = 185
        Me.Label43.Text = "Indirizzo:"
        'NoteDestinazione
        Me.NoteDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteDestinazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.NoteDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteDestinazione.Location = New System.Drawing.Point(121, 139)
        Me.NoteDestinazione.MaxLength = 255
        Me.NoteDestinazione.Multiline = True
        Me.NoteDestinazione.Name = "NoteDestinazione"
        Me.NoteDestinazione.Size = New System.Drawing.Size(458, 38)
        Me.NoteDestinazione.TabIndex = 9
        'CapDestinazione
        Me.CapDestinazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.CapDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapDestinazione.Location = New System.Drawing.Point(121, 71)
        Me.CapDestinazione.MaxLength = 255
        Me.CapDestinazione.Name = "CapDestinazione"
        Me.CapDestinazione.Size = New System.Drawing.Size(55, 21)
        Me.CapDestinazione.TabIndex = 3
        Me.CapDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(25, 96)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(94, 15)
        Me.Label44.TabIndex = 190
        Me.Label44.Text = "Stato / Telefono:"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(6, 74)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(113, 15)
        Me.Label45.TabIndex = 189
        Me.Label45.Text = "Cap / Comune / Pr.:"
        'TelefonoDestinazione
        Me.TelefonoDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TelefonoDestinazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.TelefonoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelefonoDestinazione.Location = New System.Drawing.Point(338, 93)
        Me.TelefonoDestinazione.MaxLength = 255
        Me.TelefonoDestinazione.Name = "TelefonoDestinazione"
        Me.TelefonoDestinazione.Size = New System.Drawing.Size(241, 21)
        Me.TelefonoDestinazione.TabIndex = 7
        'ComuneDestinazione
        Me.ComuneDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComuneDestinazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ComuneDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneDestinazione.Location = New System.Drawing.Point(177, 71)
        Me.ComuneDestinazione.MaxLength = 255
        Me.ComuneDestinazione.Name = "ComuneDestinazione"
        Me.ComuneDestinazione.Size = New System.Drawing.Size(367, 21)
        Me.ComuneDestinazione.TabIndex = 4
        'ProvinciaDestinazione
        Me.ProvinciaDestinazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProvinciaDestinazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.ProvinciaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaDestinazione.Location = New System.Drawing.Point(545, 71)
        Me.ProvinciaDestinazione.MaxLength = 255
        Me.ProvinciaDestinazione.Name = "ProvinciaDestinazione"
        Me.ProvinciaDestinazione.Size = New System.Drawing.Size(34, 21)
        Me.ProvinciaDestinazione.TabIndex = 5
        Me.ProvinciaDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.ProponiCodiceDestinazione)
        Me.GroupBox9.Controls.Add(Me.CodiceDestinazione)
        Me.GroupBox9.Controls.Add(Me.CopiaDatiFiscali)
        Me.GroupBox9.Controls.Add(Me.Label37)
        Me.GroupBox9.Controls.Add(Me.ConfiguraZone)
        Me.GroupBox9.Controls.Add(Me.ZonaDestinazione)
        Me.GroupBox9.Controls.Add(Me.Label56)
        Me.GroupBox9.Controls.Add(Me.ResetCampiDestinazione)
        Me.GroupBox9.Controls.Add(Me.StampaFoglioAdesivoPerPacchi)
        Me.GroupBox9.Controls.Add(Me.Predefinita)
        Me.GroupBox9.Controls.Add(Me.RigaSelezionata)
        Me.GroupBox9.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox9.Controls.Add(Me.InserisciDestinazione)
        Me.GroupBox9.Controls.Add(Me.RagioneSocialeDestinazione)
        Me.GroupBox9.Controls.Add(Me.StatoDestinazione)
        Me.GroupBox9.Controls.Add(Me.Griglia)
        Me.GroupBox9.Controls.Add(Me.ProvinciaDestinazione)
        Me.GroupBox9.Controls.Add(Me.Label25)
        Me.GroupBox9.Controls.Add(Me.ComuneDestinazione)
        Me.GroupBox9.Controls.Add(Me.IndirizzoDestinazione)
        Me.GroupBox9.Controls.Add(Me.TelefonoDestinazione)
        Me.GroupBox9.Controls.Add(Me.Label42)
        Me.GroupBox9.Controls.Add(Me.Label45)
        Me.GroupBox9.Controls.Add(Me.Label43)
        Me.GroupBox9.Controls.Add(Me.Label44)
        Me.GroupBox9.Controls.Add(Me.NoteDestinazione)
        Me.GroupBox9.Controls.Add(Me.CapDestinazione)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox9.Location = New System.Drawing.Point(688, 336)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(581, 344)
        Me.GroupBox9.TabIndex = 8
        Me.GroupBox9.TabStop = False
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(77, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(202, 15)
        Me.Label18.TabIndex = 289
        Me.Label18.Text = "(formato codice consigliato: D0001)"
        'ProponiCodiceDestinazione
        Me.ProponiCodiceDestinazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProponiCodiceDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ProponiCodiceDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProponiCodiceDestinazione.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ProponiCodiceDestinazione.Image = CType(resources.GetObject("ProponiCodiceDestinazione.Image"), System.Drawing.Image)
        Me.ProponiCodiceDestinazione.Location = New System.Drawing.Point(176, 26)
        Me.ProponiCodiceDestinazione.Name = "ProponiCodiceDestinazione"
        Me.ProponiCodiceDestinazione.Size = New System.Drawing.Size(23, 23)
        Me.ProponiCodiceDestinazione.TabIndex = 288
        Me.ProponiCodiceDestinazione.TabStop = False
        Me.ProponiCodiceDestinazione.UseVisualStyleBackColor = True
        'CodiceDestinazione
        Me.CodiceDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDestinazione.Location = New System.Drawing.Point(121, 27)
        Me.CodiceDestinazione.MaxLength = 50
        Me.CodiceDestinazione.Name = "CodiceDestinazione"
        Me.CodiceDestinazione.Size = New System.Drawing.Size(55, 21)
        Me.CodiceDestinazione.TabIndex = 0
        'CopiaDatiFiscali
        Me.CopiaDatiFiscali.AutoSize = True
        Me.CopiaDatiFiscali.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.CopiaDatiFiscali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CopiaDatiFiscali.Location = New System.Drawing.Point(278, 11)
        Me.CopiaDatiFiscali.Name = "CopiaDatiFiscali"
        Me.CopiaDatiFiscali.Size = New System.Drawing.Size(107, 15)
        Me.CopiaDatiFiscali.TabIndex = 287
        Me.CopiaDatiFiscali.TabStop = True
        Me.CopiaDatiFiscali.Text = "... copia dati fiscali"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(80, 118)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(38, 15)
        Me.Label37.TabIndex = 286
        Me.Label37.Text = "Zona:"
        'ConfiguraZone
        Me.ConfiguraZone.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraZone.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraZone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraZone.Location = New System.Drawing.Point(555, 114)
        Me.ConfiguraZone.Name = "ConfiguraZone"
        Me.ConfiguraZone.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraZone.TabIndex = 285
        Me.ConfiguraZone.TabStop = False
        Me.ConfiguraZone.Text = "«"
        Me.ConfiguraZone.UseVisualStyleBackColor = True
        'ZonaDestinazione
        Me.ZonaDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZonaDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ZonaDestinazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZonaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZonaDestinazione.FormattingEnabled = True
        Me.ZonaDestinazione.Location = New System.Drawing.Point(121, 115)
        Me.ZonaDestinazione.Name = "ZonaDestinazione"
        Me.ZonaDestinazione.Size = New System.Drawing.Size(434, 23)
        Me.ZonaDestinazione.TabIndex = 8
        Me.ZonaDestinazione.TabStop = False
        'Label56
        Me.Label56.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Gray
        Me.Label56.Location = New System.Drawing.Point(2, 9)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(577, 17)
        Me.Label56.TabIndex = 205
        Me.Label56.Text = "Destinazioni"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'ResetCampiDestinazione
        Me.ResetCampiDestinazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCampiDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiDestinazione.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiDestinazione.Image = CType(resources.GetObject("ResetCampiDestinazione.Image"), System.Drawing.Image)
        Me.ResetCampiDestinazione.Location = New System.Drawing.Point(554, 26)
        Me.ResetCampiDestinazione.Name = "ResetCampiDestinazione"
        Me.ResetCampiDestinazione.Size = New System.Drawing.Size(25, 23)
        Me.ResetCampiDestinazione.TabIndex = 204
        Me.ResetCampiDestinazione.TabStop = False
        Me.ResetCampiDestinazione.UseVisualStyleBackColor = True
        'StampaFoglioAdesivoPerPacchi
        Me.StampaFoglioAdesivoPerPacchi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StampaFoglioAdesivoPerPacchi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaFoglioAdesivoPerPacchi.Enabled = False
        Me.StampaFoglioAdesivoPerPacchi.Image = CType(resources.GetObject("StampaFoglioAdesivoPerPacchi.Image"), System.Drawing.Image)
        Me.StampaFoglioAdesivoPerPacchi.Location = New System.Drawing.Point(530, 26)
        Me.StampaFoglioAdesivoPerPacchi.Name = "StampaFoglioAdesivoPerPacchi"
        Me.StampaFoglioAdesivoPerPacchi.Size = New System.Drawing.Size(25, 23)
        Me.StampaFoglioAdesivoPerPacchi.TabIndex = 203
        Me.StampaFoglioAdesivoPerPacchi.TabStop = False
        Me.StampaFoglioAdesivoPerPacchi.UseVisualStyleBackColor = True
        'Predefinita
        Me.Predefinita.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Predefinita.AutoSize = True
        Me.Predefinita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Predefinita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Predefinita.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Predefinita.Location = New System.Drawing.Point(509, 51)
        Me.Predefinita.Name = "Predefinita"
        Me.Predefinita.Size = New System.Drawing.Size(65, 19)
        Me.Predefinita.TabIndex = 202
        Me.Predefinita.TabStop = False
        Me.Predefinita.Text = "Predef."
        Me.Predefinita.UseVisualStyleBackColor = True
        'RigaSelezionata
        Me.RigaSelezionata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RigaSelezionata.Location = New System.Drawing.Point(6, 122)
        Me.RigaSelezionata.MaxLength = 255
        Me.RigaSelezionata.Name = "RigaSelezionata"
        Me.RigaSelezionata.Size = New System.Drawing.Size(31, 21)
        Me.RigaSelezionata.TabIndex = 201
        Me.RigaSelezionata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.RigaSelezionata.Visible = False
        'PulsantePerImmagine
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(4, 47)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 200
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        'InserisciDestinazione
        Me.InserisciDestinazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InserisciDestinazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciDestinazione.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciDestinazione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.InserisciDestinazione.Image = CType(resources.GetObject("InserisciDestinazione.Image"), System.Drawing.Image)
        Me.InserisciDestinazione.Location = New System.Drawing.Point(506, 26)
        Me.InserisciDestinazione.Name = "InserisciDestinazione"
        Me.InserisciDestinazione.Size = New System.Drawing.Size(25, 23)
        Me.InserisciDestinazione.TabIndex = 199
        Me.InserisciDestinazione.TabStop = False
        Me.InserisciDestinazione.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.InserisciDestinazione.UseVisualStyleBackColor = True
        'RagioneSocialeDestinazione
        Me.RagioneSocialeDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RagioneSocialeDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RagioneSocialeDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeDestinazione.Location = New System.Drawing.Point(199, 27)
        Me.RagioneSocialeDestinazione.MaxLength = 255
        Me.RagioneSocialeDestinazione.Name = "RagioneSocialeDestinazione"
        Me.RagioneSocialeDestinazione.Size = New System.Drawing.Size(307, 21)
        Me.RagioneSocialeDestinazione.TabIndex = 1
        'GroupBox13
        Me.GroupBox13.Controls.Add(Me.CodiceAgente)
        Me.GroupBox13.Controls.Add(Me.ScontoTEXT)
        Me.GroupBox13.Controls.Add(Me.ApplicaRitenutaATutteLeRighe)
        Me.GroupBox13.Controls.Add(Me.Label53)
        Me.GroupBox13.Controls.Add(Me.Label68)
        Me.GroupBox13.Controls.Add(Me.PercentualeCalcoloRitenuta)
        Me.GroupBox13.Controls.Add(Me.Label40)
        Me.GroupBox13.Controls.Add(Me.RitenutaAcconto)
        Me.GroupBox13.Controls.Add(Me.DicituraIva)
        Me.GroupBox13.Controls.Add(Me.Label22)
        Me.GroupBox13.Controls.Add(Me.InfoAgente)
        Me.GroupBox13.Controls.Add(Me.Agente)
        Me.GroupBox13.Controls.Add(Me.LabelAgente)
        Me.GroupBox13.Controls.Add(Me.Label49)
        Me.GroupBox13.Controls.Add(Me.Label48)
        Me.GroupBox13.Controls.Add(Me.Listino)
        Me.GroupBox13.Controls.Add(Me.ImportoSpese)
        Me.GroupBox13.Controls.Add(Me.Pagamento)
        Me.GroupBox13.Controls.Add(Me.IvaSpese)
        Me.GroupBox13.Controls.Add(Me.Label38)
        Me.GroupBox13.Controls.Add(Me.CodiceIva)
        Me.GroupBox13.Controls.Add(Me.DescrizioneSpese)
        Me.GroupBox13.Controls.Add(Me.CodicePagamento)
        Me.GroupBox13.Controls.Add(Me.Sconto2)
        Me.GroupBox13.Controls.Add(Me.Sconto1)
        Me.GroupBox13.Controls.Add(Me.Label33)
        Me.GroupBox13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox13.Location = New System.Drawing.Point(688, 53)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(581, 176)
        Me.GroupBox13.TabIndex = 5
        Me.GroupBox13.TabStop = False
        'CodiceAgente
        Me.CodiceAgente.BackColor = System.Drawing.Color.White
        Me.CodiceAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceAgente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAgente.FormattingEnabled = True
        Me.CodiceAgente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceAgente.ItemHeight = 15
        Me.CodiceAgente.Location = New System.Drawing.Point(338, 125)
        Me.CodiceAgente.MaxDropDownItems = 30
        Me.CodiceAgente.MaxLength = 255
        Me.CodiceAgente.Name = "CodiceAgente"
        Me.CodiceAgente.Size = New System.Drawing.Size(47, 23)
        Me.CodiceAgente.TabIndex = 172
        Me.CodiceAgente.TabStop = False
        Me.CodiceAgente.Visible = False
        'ScontoTEXT
        Me.ScontoTEXT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScontoTEXT.Location = New System.Drawing.Point(474, 76)
        Me.ScontoTEXT.MaxLength = 15
        Me.ScontoTEXT.Multiline = True
        Me.ScontoTEXT.Name = "ScontoTEXT"
        Me.ScontoTEXT.Size = New System.Drawing.Size(105, 23)
        Me.ScontoTEXT.TabIndex = 5
        'ApplicaRitenutaATutteLeRighe
        Me.ApplicaRitenutaATutteLeRighe.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ApplicaRitenutaATutteLeRighe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApplicaRitenutaATutteLeRighe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicaRitenutaATutteLeRighe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ApplicaRitenutaATutteLeRighe.Location = New System.Drawing.Point(367, 154)
        Me.ApplicaRitenutaATutteLeRighe.Name = "ApplicaRitenutaATutteLeRighe"
        Me.ApplicaRitenutaATutteLeRighe.Size = New System.Drawing.Size(210, 19)
        Me.ApplicaRitenutaATutteLeRighe.TabIndex = 225
        Me.ApplicaRitenutaATutteLeRighe.TabStop = False
        Me.ApplicaRitenutaATutteLeRighe.Text = "Applica ritenuta a tutte le righe"
        Me.ApplicaRitenutaATutteLeRighe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ApplicaRitenutaATutteLeRighe.UseVisualStyleBackColor = True
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(6, 153)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(113, 15)
        Me.Label53.TabIndex = 179
        Me.Label53.Text = "Ritenuta d' Acconto:"
        'Label68
        Me.Label68.AutoSize = True
        Me.Label68.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(247, 154)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(104, 15)
        Me.Label68.TabIndex = 178
        Me.Label68.Text = "%  dell'imponibile"
        'PercentualeCalcoloRitenuta
        Me.PercentualeCalcoloRitenuta.BackColor = System.Drawing.Color.White
        Me.PercentualeCalcoloRitenuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeCalcoloRitenuta.Location = New System.Drawing.Point(198, 151)
        Me.PercentualeCalcoloRitenuta.MaxLength = 50
        Me.PercentualeCalcoloRitenuta.Name = "PercentualeCalcoloRitenuta"
        Me.PercentualeCalcoloRitenuta.Size = New System.Drawing.Size(49, 21)
        Me.PercentualeCalcoloRitenuta.TabIndex = 177
        Me.PercentualeCalcoloRitenuta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(158, 154)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(41, 15)
        Me.Label40.TabIndex = 176
        Me.Label40.Text = "%  sul"
        'RitenutaAcconto
        Me.RitenutaAcconto.BackColor = System.Drawing.Color.White
        Me.RitenutaAcconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RitenutaAcconto.Location = New System.Drawing.Point(121, 151)
        Me.RitenutaAcconto.MaxLength = 50
        Me.RitenutaAcconto.Name = "RitenutaAcconto"
        Me.RitenutaAcconto.Size = New System.Drawing.Size(36, 21)
        Me.RitenutaAcconto.TabIndex = 174
        Me.RitenutaAcconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        'DicituraIva
        Me.DicituraIva.BackColor = System.Drawing.Color.White
        Me.DicituraIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DicituraIva.Location = New System.Drawing.Point(174, 51)
        Me.DicituraIva.MaxLength = 255
        Me.DicituraIva.Multiline = True
        Me.DicituraIva.Name = "DicituraIva"
        Me.DicituraIva.Size = New System.Drawing.Size(405, 23)
        Me.DicituraIva.TabIndex = 3
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(28, 79)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(90, 15)
        Me.Label22.TabIndex = 173
        Me.Label22.Text = "Listino / Sconti:"
        'InfoAgente
        Me.InfoAgente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.InfoAgente.Enabled = False
        Me.InfoAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoAgente.Location = New System.Drawing.Point(411, 126)
        Me.InfoAgente.MaxLength = 255
        Me.InfoAgente.Multiline = True
        Me.InfoAgente.Name = "InfoAgente"
        Me.InfoAgente.Size = New System.Drawing.Size(168, 23)
        Me.InfoAgente.TabIndex = 11
        'Agente
        Me.Agente.BackColor = System.Drawing.Color.White
        Me.Agente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Agente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Agente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agente.FormattingEnabled = True
        Me.Agente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Agente.IntegralHeight = False
        Me.Agente.ItemHeight = 15
        Me.Agente.Location = New System.Drawing.Point(121, 126)
        Me.Agente.MaxLength = 255
        Me.Agente.Name = "Agente"
        Me.Agente.Size = New System.Drawing.Size(289, 23)
        Me.Agente.TabIndex = 10
        'LabelAgente
        Me.LabelAgente.AutoSize = True
        Me.LabelAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAgente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelAgente.Location = New System.Drawing.Point(71, 127)
        Me.LabelAgente.Name = "LabelAgente"
        Me.LabelAgente.Size = New System.Drawing.Size(48, 15)
        Me.LabelAgente.TabIndex = 23
        Me.LabelAgente.Text = "Agente:"
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(73, 104)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(46, 15)
        Me.Label49.TabIndex = 23
        Me.Label49.Text = "Spese:"
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(13, 54)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(105, 15)
        Me.Label48.TabIndex = 171
        Me.Label48.Text = "Cod. IVA / Dicitura:"
        'ImportoSpese
        Me.ImportoSpese.BackColor = System.Drawing.Color.White
        Me.ImportoSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportoSpese.Location = New System.Drawing.Point(474, 101)
        Me.ImportoSpese.Multiline = True
        Me.ImportoSpese.Name = "ImportoSpese"
        Me.ImportoSpese.Size = New System.Drawing.Size(105, 23)
        Me.ImportoSpese.TabIndex = 9
        Me.ImportoSpese.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        'IvaSpese
        Me.IvaSpese.BackColor = System.Drawing.Color.White
        Me.IvaSpese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IvaSpese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IvaSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaSpese.FormattingEnabled = True
        Me.IvaSpese.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.IvaSpese.IntegralHeight = False
        Me.IvaSpese.ItemHeight = 15
        Me.IvaSpese.Location = New System.Drawing.Point(411, 101)
        Me.IvaSpese.MaxLength = 255
        Me.IvaSpese.Name = "IvaSpese"
        Me.IvaSpese.Size = New System.Drawing.Size(62, 23)
        Me.IvaSpese.TabIndex = 8
        'DescrizioneSpese
        Me.DescrizioneSpese.BackColor = System.Drawing.Color.White
        Me.DescrizioneSpese.Cursor = System.Windows.Forms.Cursors.Default
        Me.DescrizioneSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneSpese.FormattingEnabled = True
        Me.DescrizioneSpese.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescrizioneSpese.ItemHeight = 15
        Me.DescrizioneSpese.Location = New System.Drawing.Point(121, 101)
        Me.DescrizioneSpese.MaxDropDownItems = 30
        Me.DescrizioneSpese.MaxLength = 255
        Me.DescrizioneSpese.Name = "DescrizioneSpese"
        Me.DescrizioneSpese.Size = New System.Drawing.Size(289, 23)
        Me.DescrizioneSpese.TabIndex = 7
        'Label33
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Location = New System.Drawing.Point(2, 9)
        Me.Label33.Name = "Label33"
    End Sub

End Class
