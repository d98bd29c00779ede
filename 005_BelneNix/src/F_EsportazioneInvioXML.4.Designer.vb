Partial Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_EsportazioneInvioXML))
        Me.CodiceVettore.Location = New System.Drawing.Point(125, 17)
        Me.CodiceVettore.MaxLength = 255
        Me.CodiceVettore.Name = "CodiceVettore"
        Me.CodiceVettore.Size = New System.Drawing.Size(48, 21)
        Me.CodiceVettore.TabIndex = 0
        '
        'NumeroIscrizioneAlboVettore
        '
        Me.NumeroIscrizioneAlboVettore.BackColor = System.Drawing.Color.White
        Me.NumeroIscrizioneAlboVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroIscrizioneAlboVettore.Location = New System.Drawing.Point(249, 88)
        Me.NumeroIscrizioneAlboVettore.MaxLength = 255
        Me.NumeroIscrizioneAlboVettore.Name = "NumeroIscrizioneAlboVettore"
        Me.NumeroIscrizioneAlboVettore.Size = New System.Drawing.Size(152, 21)
        Me.NumeroIscrizioneAlboVettore.TabIndex = 8
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(11, 91)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(112, 15)
        Me.Label47.TabIndex = 42
        Me.Label47.Text = "P.Iva / N° Iscrizione:"
        '
        'PartitaIvaVettore
        '
        Me.PartitaIvaVettore.BackColor = System.Drawing.Color.White
        Me.PartitaIvaVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIvaVettore.Location = New System.Drawing.Point(125, 88)
        Me.PartitaIvaVettore.MaxLength = 255
        Me.PartitaIvaVettore.Name = "PartitaIvaVettore"
        Me.PartitaIvaVettore.Size = New System.Drawing.Size(122, 21)
        Me.PartitaIvaVettore.TabIndex = 7
        '
        'ProvinciaVettore
        '
        Me.ProvinciaVettore.BackColor = System.Drawing.Color.White
        Me.ProvinciaVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaVettore.Location = New System.Drawing.Point(363, 64)
        Me.ProvinciaVettore.MaxLength = 255
        Me.ProvinciaVettore.Name = "ProvinciaVettore"
        Me.ProvinciaVettore.Size = New System.Drawing.Size(38, 21)
        Me.ProvinciaVettore.TabIndex = 6
        Me.ProvinciaVettore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComuneVettore
        '
        Me.ComuneVettore.BackColor = System.Drawing.Color.White
        Me.ComuneVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneVettore.Location = New System.Drawing.Point(182, 64)
        Me.ComuneVettore.MaxLength = 255
        Me.ComuneVettore.Name = "ComuneVettore"
        Me.ComuneVettore.Size = New System.Drawing.Size(179, 21)
        Me.ComuneVettore.TabIndex = 5
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(10, 67)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(113, 15)
        Me.Label48.TabIndex = 41
        Me.Label48.Text = "Cap / Comune / Pr.:"
        '
        'CapVettore
        '
        Me.CapVettore.BackColor = System.Drawing.Color.White
        Me.CapVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapVettore.Location = New System.Drawing.Point(125, 64)
        Me.CapVettore.MaxLength = 255
        Me.CapVettore.Name = "CapVettore"
        Me.CapVettore.Size = New System.Drawing.Size(55, 21)
        Me.CapVettore.TabIndex = 4
        Me.CapVettore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(69, 44)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(54, 15)
        Me.Label38.TabIndex = 39
        Me.Label38.Text = "Indirizzo:"
        '
        'IndirizzoVettore
        '
        Me.IndirizzoVettore.BackColor = System.Drawing.Color.White
        Me.IndirizzoVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoVettore.Location = New System.Drawing.Point(125, 41)
        Me.IndirizzoVettore.MaxLength = 255
        Me.IndirizzoVettore.Name = "IndirizzoVettore"
        Me.IndirizzoVettore.Size = New System.Drawing.Size(276, 21)
        Me.IndirizzoVettore.TabIndex = 3
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(26, 20)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(95, 15)
        Me.Label50.TabIndex = 34
        Me.Label50.Text = "Cod. / Rag Soc.:"
        '
        'RagioneSocialeVettore
        '
        Me.RagioneSocialeVettore.BackColor = System.Drawing.Color.White
        Me.RagioneSocialeVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeVettore.FormattingEnabled = True
        Me.RagioneSocialeVettore.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSocialeVettore.ItemHeight = 15
        Me.RagioneSocialeVettore.Location = New System.Drawing.Point(175, 16)
        Me.RagioneSocialeVettore.MaxDropDownItems = 30
        Me.RagioneSocialeVettore.MaxLength = 255
        Me.RagioneSocialeVettore.Name = "RagioneSocialeVettore"
        Me.RagioneSocialeVettore.Size = New System.Drawing.Size(227, 23)
        Me.RagioneSocialeVettore.TabIndex = 1
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Label39)
        Me.GroupBox26.Controls.Add(Me.DescrizioneAutomezzo)
        Me.GroupBox26.Controls.Add(Me.Proprietario)
        Me.GroupBox26.Controls.Add(Me.Targa)
        Me.GroupBox26.Controls.Add(Me.Label40)
        Me.GroupBox26.Controls.Add(Me.Modello)
        Me.GroupBox26.Controls.Add(Me.Label42)
        Me.GroupBox26.Controls.Add(Me.CodiceAutomezzo)
        Me.GroupBox26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox26.Location = New System.Drawing.Point(7, 292)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(411, 97)
        Me.GroupBox26.TabIndex = 12
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Automezzo"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(56, 67)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(79, 15)
        Me.Label39.TabIndex = 174
        Me.Label39.Text = "Targa / Prop.:"
        '
        'DescrizioneAutomezzo
        '
        Me.DescrizioneAutomezzo.BackColor = System.Drawing.Color.White
        Me.DescrizioneAutomezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneAutomezzo.Location = New System.Drawing.Point(198, 17)
        Me.DescrizioneAutomezzo.MaxLength = 255
        Me.DescrizioneAutomezzo.Name = "DescrizioneAutomezzo"
        Me.DescrizioneAutomezzo.Size = New System.Drawing.Size(203, 21)
        Me.DescrizioneAutomezzo.TabIndex = 1
        '
        'Proprietario
        '
        Me.Proprietario.BackColor = System.Drawing.Color.White
        Me.Proprietario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proprietario.Location = New System.Drawing.Point(212, 64)
        Me.Proprietario.MaxLength = 255
        Me.Proprietario.Name = "Proprietario"
        Me.Proprietario.Size = New System.Drawing.Size(189, 21)
        Me.Proprietario.TabIndex = 4
        '
        'Targa
        '
        Me.Targa.BackColor = System.Drawing.Color.White
        Me.Targa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Targa.Location = New System.Drawing.Point(138, 64)
        Me.Targa.MaxLength = 255
        Me.Targa.Name = "Targa"
        Me.Targa.Size = New System.Drawing.Size(72, 21)
        Me.Targa.TabIndex = 3
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(82, 44)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 15)
        Me.Label40.TabIndex = 34
        Me.Label40.Text = "Modello:"
        '
        'Modello
        '
        Me.Modello.BackColor = System.Drawing.Color.White
        Me.Modello.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Modello.Location = New System.Drawing.Point(138, 41)
        Me.Modello.MaxLength = 255
        Me.Modello.Name = "Modello"
        Me.Modello.Size = New System.Drawing.Size(263, 21)
        Me.Modello.TabIndex = 2
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(12, 19)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(123, 15)
        Me.Label42.TabIndex = 22
        Me.Label42.Text = "Codice / Descrizione:"
        '
        'CodiceAutomezzo
        '
        Me.CodiceAutomezzo.BackColor = System.Drawing.Color.White
        Me.CodiceAutomezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAutomezzo.FormattingEnabled = True
        Me.CodiceAutomezzo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceAutomezzo.ItemHeight = 15
        Me.CodiceAutomezzo.Location = New System.Drawing.Point(138, 16)
        Me.CodiceAutomezzo.MaxDropDownItems = 30
        Me.CodiceAutomezzo.MaxLength = 255
        Me.CodiceAutomezzo.Name = "CodiceAutomezzo"
        Me.CodiceAutomezzo.Size = New System.Drawing.Size(58, 23)
        Me.CodiceAutomezzo.TabIndex = 0
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Label51)
        Me.GroupBox27.Controls.Add(Me.Label79)
        Me.GroupBox27.Controls.Add(Me.Porto)
        Me.GroupBox27.Controls.Add(Me.Label78)
        Me.GroupBox27.Controls.Add(Me.UMPeso)
        Me.GroupBox27.Controls.Add(Me.Peso)
        Me.GroupBox27.Controls.Add(Me.Label58)
        Me.GroupBox27.Controls.Add(Me.Colli)
        Me.GroupBox27.Controls.Add(Me.Aspetto)
        Me.GroupBox27.Controls.Add(Me.Label59)
        Me.GroupBox27.Controls.Add(Me.Label61)
        Me.GroupBox27.Controls.Add(Me.Causale)
        Me.GroupBox27.Controls.Add(Me.OraInizioTrasporto)
        Me.GroupBox27.Controls.Add(Me.Label62)
        Me.GroupBox27.Controls.Add(Me.Label64)
        Me.GroupBox27.Controls.Add(Me.TrasportoAMezzoDi)
        Me.GroupBox27.Controls.Add(Me.Label65)
        Me.GroupBox27.Controls.Add(Me.DataInizioTrasporto)
        Me.GroupBox27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox27.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox27.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(573, 165)
        Me.GroupBox27.TabIndex = 10
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Dati Generali"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(204, 143)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(39, 15)
        Me.Label51.TabIndex = 187
        Me.Label51.Text = "Peso:"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label79.Location = New System.Drawing.Point(340, 70)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(39, 15)
        Me.Label79.TabIndex = 46
        Me.Label79.Text = "Porto:"
        '
        'Porto
        '
        Me.Porto.BackColor = System.Drawing.Color.White
        Me.Porto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Porto.FormattingEnabled = True
        Me.Porto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Porto.ItemHeight = 15
        Me.Porto.Location = New System.Drawing.Point(385, 67)
        Me.Porto.MaxDropDownItems = 30
        Me.Porto.MaxLength = 255
        Me.Porto.Name = "Porto"
        Me.Porto.Size = New System.Drawing.Size(182, 23)
        Me.Porto.TabIndex = 4
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label78.Location = New System.Drawing.Point(99, 143)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(34, 15)
        Me.Label78.TabIndex = 44
        Me.Label78.Text = "U.M.:"
        '
        'UMPeso
        '
        Me.UMPeso.BackColor = System.Drawing.Color.White
        Me.UMPeso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UMPeso.Location = New System.Drawing.Point(137, 140)
        Me.UMPeso.MaxLength = 255
        Me.UMPeso.Name = "UMPeso"
        Me.UMPeso.Size = New System.Drawing.Size(56, 21)
        Me.UMPeso.TabIndex = 8
        '
        'Peso
        '
        Me.Peso.BackColor = System.Drawing.Color.White
        Me.Peso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Peso.Location = New System.Drawing.Point(247, 141)
        Me.Peso.MaxLength = 255
        Me.Peso.Name = "Peso"
        Me.Peso.Size = New System.Drawing.Size(56, 21)
        Me.Peso.TabIndex = 7
        Me.Peso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(81, 120)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(52, 15)
        Me.Label58.TabIndex = 31
        Me.Label58.Text = "N° Colli:"
        '
        'Colli
        '
        Me.Colli.BackColor = System.Drawing.Color.White
        Me.Colli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Colli.Location = New System.Drawing.Point(137, 117)
        Me.Colli.MaxLength = 255
        Me.Colli.Name = "Colli"
        Me.Colli.Size = New System.Drawing.Size(56, 21)
        Me.Colli.TabIndex = 6
        Me.Colli.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aspetto
        '
        Me.Aspetto.BackColor = System.Drawing.Color.White
        Me.Aspetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aspetto.FormattingEnabled = True
        Me.Aspetto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Aspetto.ItemHeight = 15
        Me.Aspetto.Location = New System.Drawing.Point(137, 92)
        Me.Aspetto.MaxDropDownItems = 30
        Me.Aspetto.MaxLength = 255
        Me.Aspetto.Name = "Aspetto"
        Me.Aspetto.Size = New System.Drawing.Size(430, 23)
        Me.Aspetto.TabIndex = 5
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(77, 70)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(57, 15)
        Me.Label59.TabIndex = 27
        Me.Label59.Text = "Causale:"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(36, 95)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(98, 15)
        Me.Label61.TabIndex = 26
        Me.Label61.Text = "Aspetto dei beni:"
        '
        'Causale
        '
        Me.Causale.BackColor = System.Drawing.Color.White
        Me.Causale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Causale.FormattingEnabled = True
        Me.Causale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Causale.ItemHeight = 15
        Me.Causale.Location = New System.Drawing.Point(137, 67)
        Me.Causale.MaxDropDownItems = 30
        Me.Causale.MaxLength = 255
        Me.Causale.Name = "Causale"
        Me.Causale.Size = New System.Drawing.Size(182, 23)
        Me.Causale.TabIndex = 3
        '
        'OraInizioTrasporto
        '
        Me.OraInizioTrasporto.BackColor = System.Drawing.Color.White
        Me.OraInizioTrasporto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OraInizioTrasporto.Location = New System.Drawing.Point(217, 44)
        Me.OraInizioTrasporto.MaxLength = 255
        Me.OraInizioTrasporto.Name = "OraInizioTrasporto"
        Me.OraInizioTrasporto.Size = New System.Drawing.Size(75, 21)
        Me.OraInizioTrasporto.TabIndex = 2
        Me.OraInizioTrasporto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Gray
        Me.Label62.Location = New System.Drawing.Point(291, 46)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(96, 15)
        Me.Label62.TabIndex = 23
        Me.Label62.Text = "(inizio trasporto)"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(10, 22)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(124, 15)
        Me.Label64.TabIndex = 22
        Me.Label64.Text = "Trasporto a mezzo di:"
        '
        'TrasportoAMezzoDi
        '
        Me.TrasportoAMezzoDi.BackColor = System.Drawing.Color.White
        Me.TrasportoAMezzoDi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrasportoAMezzoDi.FormattingEnabled = True
        Me.TrasportoAMezzoDi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrasportoAMezzoDi.ItemHeight = 15
        Me.TrasportoAMezzoDi.Location = New System.Drawing.Point(137, 19)
        Me.TrasportoAMezzoDi.MaxDropDownItems = 30
        Me.TrasportoAMezzoDi.MaxLength = 255
        Me.TrasportoAMezzoDi.Name = "TrasportoAMezzoDi"
        Me.TrasportoAMezzoDi.Size = New System.Drawing.Size(430, 23)
        Me.TrasportoAMezzoDi.TabIndex = 0
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(69, 47)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(65, 15)
        Me.Label65.TabIndex = 14
        Me.Label65.Text = "Data / Ora:"
        '
        'DataInizioTrasporto
        '
        Me.DataInizioTrasporto.BackColor = System.Drawing.Color.White
        Me.DataInizioTrasporto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataInizioTrasporto.Location = New System.Drawing.Point(137, 44)
        Me.DataInizioTrasporto.MaxLength = 255
        Me.DataInizioTrasporto.Name = "DataInizioTrasporto"
        Me.DataInizioTrasporto.Size = New System.Drawing.Size(78, 21)
        Me.DataInizioTrasporto.TabIndex = 1
        Me.DataInizioTrasporto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.InformazioniNature)
        Me.GroupBox18.Controls.Add(Me.Label6)
        Me.GroupBox18.Controls.Add(Me.TipoDocumentoFE)
        Me.GroupBox18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox18.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(489, 52)
        Me.GroupBox18.TabIndex = 595
        Me.GroupBox18.TabStop = False
        '
        'InformazioniNature
        '
        Me.InformazioniNature.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformazioniNature.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InformazioniNature.Image = CType(resources.GetObject("InformazioniNature.Image"), System.Drawing.Image)
        Me.InformazioniNature.Location = New System.Drawing.Point(467, 28)
        Me.InformazioniNature.Name = "InformazioniNature"
        Me.InformazioniNature.Size = New System.Drawing.Size(18, 18)
        Me.InformazioniNature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InformazioniNature.TabIndex = 332
        Me.InformazioniNature.TabStop = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(2, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(485, 16)
        Me.Label6.TabIndex = 331
        Me.Label6.Text = "Tipo Documento"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TipoDocumentoFE
        '
        Me.TipoDocumentoFE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TipoDocumentoFE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoDocumentoFE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TipoDocumentoFE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoFE.FormattingEnabled = True
        Me.TipoDocumentoFE.Items.AddRange(New Object() {"", "TD01 - Fattura", "TD02 - Acconto / anticipo su fattura", "TD03 - Acconto / anticipo su parcella", "TD04 - Nota di credito", "TD05 - Nota di debito", "TD06 - Parcella", "TD07 - Fattura semplificata", "TD08 - Nota di credito semplificata", "TD09 - Nota di debito semplificata", "TD16 - Integrazione fattura reverse charge interno", "TD17 - Integrazione/autofattura per acquisto servizi dall'estero", "TD18 - Integrazione per acquisto di beni intracomunitari", "TD19 - Integrazione/autofattura per acquisto di beni ex art.17 c.2 DPR 633/72", "TD20 - Autofattura (denuncia)", "TD21 - Autofattura (splafonamento)", "TD22 - Estrazione beni da Deposito IVA", "TD23 - Estrazione beni da Depos" & _
                "ito IVA con versamento dell’IVA", "TD24 - Fattura differita art. 21, c.4, lett. a)", "TD25 - Fattura differita art. 21, c.4, terzo periodo lett. b)", "TD26 - Cessione beni ammortizzabili e passaggi interni (ex art.36 DPR 633/72)", "TD27 - Fattura autoconsumo o cessioni gratuite senza rivalsa"})
        Me.TipoDocumentoFE.Location = New System.Drawing.Point(2, 26)
        Me.TipoDocumentoFE.Name = "TipoDocumentoFE"
        Me.TipoDocumentoFE.Size = New System.Drawing.Size(461, 23)
        Me.TipoDocumentoFE.TabIndex = 278
        Me.TipoDocumentoFE.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LabelEmailCortesia)
        Me.GroupBox7.Controls.Add(Me.EmailPresaVisione)
        Me.GroupBox7.Controls.Add(Me.Panel1)
        Me.GroupBox7.Controls.Add(Me.Invia)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(498, 101)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(359, 139)
        Me.GroupBox7.TabIndex = 594
        Me.GroupBox7.TabStop = False
        '
        'LabelEmailCortesia
        '
        Me.LabelEmailCortesia.BackColor = System.Drawing.Color.White
        Me.LabelEmailCortesia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelEmailCortesia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEmailCortesia.ForeColor = System.Drawing.Color.Silver
        Me.LabelEmailCortesia.Location = New System.Drawing.Point(4, 116)
        Me.LabelEmailCortesia.Name = "LabelEmailCortesia"
        Me.LabelEmailCortesia.Size = New System.Drawing.Size(351, 18)
        Me.LabelEmailCortesia.TabIndex = 154
        Me.LabelEmailCortesia.Text = "Inserire la mail del destinatario della fattura ..."
        Me.LabelEmailCortesia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EmailPresaVisione
        '
        Me.EmailPresaVisione.BackColor = System.Drawing.Color.White
        Me.EmailPresaVisione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmailPresaVisione.Location = New System.Drawing.Point(2, 115)
        Me.EmailPresaVisione.MaxLength = 255
        Me.EmailPresaVisione.Name = "EmailPresaVisione"
        Me.EmailPresaVisione.Size = New System.Drawing.Size(355, 21)
        Me.EmailPresaVisione.TabIndex = 153
        Me.EmailPresaVisione.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.Controls.Add(Me.InviaEmailPerVisione)
        Me.Panel1.Location = New System.Drawing.Point(2, 94)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(355, 20)
        Me.Panel1.TabIndex = 139
        '
        'InviaEmailPerVisione
        '
        Me.InviaEmailPerVisione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InviaEmailPerVisione.AutoSize = True
        Me.InviaEmailPerVisione.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InviaEmailPerVisione.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InviaEmailPerVisione.Checked = True
        Me.InviaEmailPerVisione.CheckState = System.Windows.Forms.CheckState.Checked
        Me.InviaEmailPerVisione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InviaEmailPerVisione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InviaEmailPerVisione.ForeColor = System.Drawing.Color.White
        Me.InviaEmailPerVisione.Location = New System.Drawing.Point(146, 1)
        Me.InviaEmailPerVisione.Name = "InviaEmailPerVisione"
        Me.InviaEmailPerVisione.Size = New System.Drawing.Size(207, 19)
        Me.InviaEmailPerVisione.TabIndex = 138
        Me.InviaEmailPerVisione.TabStop = False
        Me.InviaEmailPerVisione.Text = "Invia fattura di cortesia a cliente"
        Me.InviaEmailPerVisione.UseVisualStyleBackColor = False
        '
        'Invia
        '
        Me.Invia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Invia.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Invia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Invia.Image = CType(resources.GetObject("Invia.Image"), System.Drawing.Image)
        Me.Invia.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Invia.Location = New System.Drawing.Point(1, 8)
        Me.Invia.Name = "Invia"
        Me.Invia.Size = New System.Drawing.Size(357, 86)
        Me.Invia.TabIndex = 136
        Me.Invia.TabStop = False
        Me.Invia.Text = "Invia, firma e conserva ..."
        Me.Invia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Invia.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.SelezionaPercorso)
        Me.GroupBox15.Controls.Add(Me.Esporta)
        Me.GroupBox15.Controls.Add(Me.PercorsoFile)
        Me.GroupBox15.Location = New System.Drawing.Point(498, 237)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(359, 85)
        Me.GroupBox15.TabIndex = 592
        Me.GroupBox15.TabStop = False
        '
        'SelezionaPercorso
        '
        Me.SelezionaPercorso.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaPercorso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaPercorso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaPercorso.Location = New System.Drawing.Point(324, 60)
        Me.SelezionaPercorso.Name = "SelezionaPercorso"
        Me.SelezionaPercorso.Size = New System.Drawing.Size(34, 23)
        Me.SelezionaPercorso.TabIndex = 145
        Me.SelezionaPercorso.TabStop = False
        Me.SelezionaPercorso.Text = "..."
        Me.SelezionaPercorso.UseVisualStyleBackColor = True
        '
        'Esporta
        '
        Me.Esporta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Esporta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Esporta.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Esporta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Esporta.Image = CType(resources.GetObject("Esporta.Image"), System.Drawing.Image)
        Me.Esporta.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Esporta.Location = New System.Drawing.Point(1, 7)
        Me.Esporta.Name = "Esporta"
        Me.Esporta.Size = New System.Drawing.Size(357, 54)
        Me.Esporta.TabIndex = 136
        Me.Esporta.TabStop = False
        Me.Esporta.Text = " Esporta documento in XML  »"
        Me.Esporta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Esporta.UseVisualStyleBackColor = True
        '
        'PercorsoFile
        '
        Me.PercorsoFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercorsoFile.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercorsoFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercorsoFile.Location = New System.Drawing.Point(2, 61)
        Me.PercorsoFile.Name = "PercorsoFile"
        Me.PercorsoFile.ReadOnly = True
        Me.PercorsoFile.Size = New System.Drawing.Size(322, 21)
        Me.PercorsoFile.TabIndex = 139
        Me.PercorsoFile.TabStop = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.NonEsportareImportoBollo)
        Me.GroupBox16.Controls.Add(Me.LabelAllegato)
        Me.GroupBox16.Controls.Add(Me.EsportaRigheDescrittive)
        Me.GroupBox16.Controls.Add(Me.NonEsportareCodiciArticolo)
        Me.GroupBox16.Controls.Add(Me.Label60)
        Me.GroupBox16.Controls.Add(Me.AllegaFile)
        Me.GroupBox16.Location = New System.Drawing.Point(258, 149)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(235, 91)
        Me.GroupBox16.TabIndex = 598
        Me.GroupBox16.TabStop = False
        '
        'NonEsportareImportoBollo
        '
        Me.NonEsportareImportoBollo.AutoSize = True
        Me.NonEsportareImportoBollo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonEsportareImportoBollo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonEsportareImportoBollo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.NonEsportareImportoBollo.Location = New System.Drawing.Point(6, 70)
        Me.NonEsportareImportoBollo.Name = "NonEsportareImportoBollo"
        Me.NonEsportareImportoBollo.Size = New System.Drawing.Size(185, 19)
        Me.NonEsportareImportoBollo.TabIndex = 164
        Me.NonEsportareImportoBollo.TabStop = False
        Me.NonEsportareImportoBollo.Text = "Non Esportare Importo Bollo"
        Me.NonEsportareImportoBollo.UseVisualStyleBackColor = True
        '
        'LabelAllegato
        '
        Me.LabelAllegato.AutoSize = True
        Me.LabelAllegato.BackColor = System.Drawing.Color.White
        Me.LabelAllegato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAllegato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelAllegato.Location = New System.Drawing.Point(100, 25)
        Me.LabelAllegato.Name = "LabelAllegato"
        Me.LabelAllegato.Size = New System.Drawing.Size(66, 15)
        Me.LabelAllegato.TabIndex = 160
        Me.LabelAllegato.Text = "(max 5mb)"
        '
        'EsportaRigheDescrittive
        '
        Me.EsportaRigheDescrittive.AutoSize = True
        Me.EsportaRigheDescrittive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EsportaRigheDescrittive.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsportaRigheDescrittive.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EsportaRigheDescrittive.Location = New System.Drawing.Point(6, 55)
        Me.EsportaRigheDescrittive.Name = "EsportaRigheDescrittive"
        Me.EsportaRigheDescrittive.Size = New System.Drawing.Size(169, 19)
        Me.EsportaRigheDescrittive.TabIndex = 162
        Me.EsportaRigheDescrittive.TabStop = False
        Me.EsportaRigheDescrittive.Text = "Esporta Righe Descrittive"
        Me.EsportaRigheDescrittive.UseVisualStyleBackColor = True
        '
        'NonEsportareCodiciArticolo
        '
        Me.NonEsportareCodiciArticolo.AutoSize = True
        Me.NonEsportareCodiciArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonEsportareCodiciArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonEsportareCodiciArticolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.NonEsportareCodiciArticolo.Location = New System.Drawing.Point(6, 40)
        Me.NonEsportareCodiciArticolo.Name = "NonEsportareCodiciArticolo"
        Me.NonEsportareCodiciArticolo.Size = New System.Drawing.Size(192, 19)
        Me.NonEsportareCodiciArticolo.TabIndex = 161
        Me.NonEsportareCodiciArticolo.TabStop = False
        Me.NonEsportareCodiciArticolo.Text = "Non Esportare Codici Articolo"
        Me.NonEsportareCodiciArticolo.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Gray
        Me.Label60.Location = New System.Drawing.Point(2, 8)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(231, 16)
        Me.Label60.TabIndex = 147
        Me.Label60.Text = "Opzioni Invio / Esportazione"
        '
        'AllegaFile
        '
        Me.AllegaFile.AutoSize = True
        Me.AllegaFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AllegaFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllegaFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AllegaFile.Location = New System.Drawing.Point(6, 25)
        Me.AllegaFile.Name = "AllegaFile"
        Me.AllegaFile.Size = New System.Drawing.Size(98, 19)
        Me.AllegaFile.TabIndex = 137
        Me.AllegaFile.TabStop = False
        Me.AllegaFile.Text = "Allega un file"
        Me.AllegaFile.UseVisualStyleBackColor = True
        '
        'EtichettaCodiceArticoloCliente
        '
        Me.EtichettaCodiceArticoloCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EtichettaCodiceArticoloCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EtichettaCodiceArticoloCliente.Location = New System.Drawing.Point(2, 25)
        Me.EtichettaCodiceArticoloCliente.MaxLength = 20
        Me.EtichettaCodiceArticoloCliente.Name = "EtichettaCodiceArticoloCliente"
        Me.EtichettaCodiceArticoloCliente.Size = New System.Drawing.Size(246, 21)
        Me.EtichettaCodiceArticoloCliente.TabIndex = 163
        Me.EtichettaCodiceArticoloCliente.TabStop = False
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label10)
        Me.GroupBox22.Controls.Add(Me.CodiceDestinatarioTrasmissione)
        Me.GroupBox22.Controls.Add(Me.PECDestinatario)
        Me.GroupBox22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox22.Location = New System.Drawing.Point(498, 54)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(359, 52)
        Me.GroupBox22.TabIndex = 599
        Me.GroupBox22.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Location = New System.Drawing.Point(2, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(355, 16)
        Me.Label10.TabIndex = 330
        Me.Label10.Text = "Cod. Destinatario   PEC Destinatario"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CodiceDestinatarioTrasmissione
        '
        Me.CodiceDestinatarioTrasmissione.BackColor = System.Drawing.SystemColors.Info
        Me.CodiceDestinatarioTrasmissione.Enabled = False
        Me.CodiceDestinatarioTrasmissione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDestinatarioTrasmissione.Location = New System.Drawing.Point(2, 28)
        Me.CodiceDestinatarioTrasmissione.MaxLength = 6
        Me.CodiceDestinatarioTrasmissione.Name = "CodiceDestinatarioTrasmissione"
        Me.CodiceDestinatarioTrasmissione.Size = New System.Drawing.Size(104, 21)
        Me.CodiceDestinatarioTrasmissione.TabIndex = 0
        Me.CodiceDestinatarioTrasmissione.TabStop = False
        '
        'PECDestinatario
        '
        Me.PECDestinatario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PECDestinatario.BackColor = System.Drawing.Color.White
        Me.PECDestinatario.Enabled = False
        Me.PECDestinatario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PECDestinatario.Location = New System.Drawing.Point(107, 28)
        Me.PECDestinatario.MaxLength = 255
        Me.PECDestinatario.Name = "PECDestinatario"
        Me.PECDestinatario.Size = New System.Drawing.Size(250, 21)
        Me.PECDestinatario.TabIndex = 152
        Me.PECDestinatario.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Messaggi)
        Me.GroupBox8.Controls.Add(Me.GrigliaCollegamentiRigheRiferimentiDocumenti)
        Me.GroupBox8.Controls.Add(Me.ImportaDDT)
        Me.GroupBox8.Controls.Add(Me.IndiceDocumentoRiferimentoDocumenti)
        Me.GroupBox8.Controls.Add(Me.ApriAssociazioni)
        Me.GroupBox8.Controls.Add(Me.IndiceSelezionatoRiferimentoDocumenti)
        Me.GroupBox8.Controls.Add(Me.TipoRiferimentiDocumenti)
        Me.GroupBox8.Controls.Add(Me.InserisciRiferimentiDocumenti)
        Me.GroupBox8.Controls.Add(Me.DataRiferimentiDocumenti)
        Me.GroupBox8.Controls.Add(Me.NumeroRiferimentiDocumenti)
        Me.GroupBox8.Controls.Add(Me.CodiceCIGRiferimentiDocumenti)
        Me.GroupBox8.Controls.Add(Me.CodiceCUPRiferimentiDocumenti)
        Me.GroupBox8.Controls.Add(Me.CodiceCommessaRiferimentiDocumenti)
        Me.GroupBox8.Controls.Add(Me.CancellaTuttoRiferimentiDocumenti)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.GrigliaRiferimentiDocumenti)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(4, 318)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(853, 286)
        Me.GroupBox8.TabIndex = 601
        Me.GroupBox8.TabStop = False
        '
        'Messaggi
        '
        Me.Messaggi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Messaggi.BackColor = System.Drawing.SystemColors.Control
        Me.Messaggi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Messaggi.Cursor = System.Windows.Forms.Cursors.Default
        Me.Messaggi.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Messaggi.ForeColor = System.Drawing.Color.Maroon
        Me.Messaggi.Location = New System.Drawing.Point(33, 159)
        Me.Messaggi.Multiline = True
        Me.Messaggi.Name = "Messaggi"
        Me.Messaggi.ReadOnly = True
        Me.Messaggi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Messaggi.Size = New System.Drawing.Size(193, 44)
        Me.Messaggi.TabIndex = 605
        Me.Messaggi.TabStop = False
        Me.Messaggi.Visible = False
        '
        'GrigliaCollegamentiRigheRiferimentiDocumenti
        '
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.AllowUserToAddRows = False
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.AllowUserToDeleteRows = False
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.AllowUserToResizeColumns = False
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.AllowUserToResizeRows = False
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.Location = New System.Drawing.Point(253, 73)
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.MultiSelect = False
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.Name = "GrigliaCollegamentiRigheRiferimentiDocumenti"
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.RowHeadersVisible = False
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.Size = New System.Drawing.Size(569, 130)
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.TabIndex = 606
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.TabStop = False
        Me.GrigliaCollegamentiRigheRiferimentiDocumenti.Visible = False
        '
        'ImportaDDT
        '
        Me.ImportaDDT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImportaDDT.Enabled = False
        Me.ImportaDDT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportaDDT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ImportaDDT.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImportaDDT.Location = New System.Drawing.Point(1, 233)
        Me.ImportaDDT.Name = "ImportaDDT"
        Me.ImportaDDT.Size = New System.Drawing.Size(209, 51)
        Me.ImportaDDT.TabIndex = 162
        Me.ImportaDDT.TabStop = False
        Me.ImportaDDT.Text = "Importa Riferimenti dei DDT da ..."
        Me.ImportaDDT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImportaDDT.UseVisualStyleBackColor = True
        '
        'IndiceDocumentoRiferimentoDocumenti
        '
        Me.IndiceDocumentoRiferimentoDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndiceDocumentoRiferimentoDocumenti.Location = New System.Drawing.Point(126, 127)
        Me.IndiceDocumentoRiferimentoDocumenti.MaxLength = 20
        Me.IndiceDocumentoRiferimentoDocumenti.Name = "IndiceDocumentoRiferimentoDocumenti"
        Me.IndiceDocumentoRiferimentoDocumenti.Size = New System.Drawing.Size(100, 21)
        Me.IndiceDocumentoRiferimentoDocumenti.TabIndex = 349
        Me.IndiceDocumentoRiferimentoDocumenti.Visible = False
        '
        'ApriAssociazioni
        '
        Me.ApriAssociazioni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriAssociazioni.Enabled = False
        Me.ApriAssociazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriAssociazioni.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ApriAssociazioni.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ApriAssociazioni.Location = New System.Drawing.Point(209, 233)
        Me.ApriAssociazioni.Name = "ApriAssociazioni"
        Me.ApriAssociazioni.Size = New System.Drawing.Size(643, 51)
        Me.ApriAssociazioni.TabIndex = 161
        Me.ApriAssociazioni.TabStop = False
        Me.ApriAssociazioni.Text = "Associazione tra i riferimenti inseriti e le righe del documento"
        Me.ApriAssociazioni.UseVisualStyleBackColor = True
        '
        'IndiceSelezionatoRiferimentoDocumenti
        '
        Me.IndiceSelezionatoRiferimentoDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndiceSelezionatoRiferimentoDocumenti.Location = New System.Drawing.Point(7, 127)
        Me.IndiceSelezionatoRiferimentoDocumenti.MaxLength = 20
        Me.IndiceSelezionatoRiferimentoDocumenti.Name = "IndiceSelezionatoRiferimentoDocumenti"
        Me.IndiceSelezionatoRiferimentoDocumenti.Size = New System.Drawing.Size(100, 21)
    End Sub
End Class
