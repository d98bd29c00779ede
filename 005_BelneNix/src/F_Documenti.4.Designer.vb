Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Documenti))
        Me.AgenziaBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AgenziaBancaCliente.BackColor = System.Drawing.Color.White
        Me.AgenziaBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgenziaBancaCliente.Location = New System.Drawing.Point(2, 31)
        Me.AgenziaBancaCliente.MaxLength = 255
        Me.AgenziaBancaCliente.Name = "AgenziaBancaCliente"
        Me.AgenziaBancaCliente.Size = New System.Drawing.Size(188, NumColPulsanteSu)
        Me.AgenziaBancaCliente.TabIndex = 35
        Me.GroupBoxBancaPropria.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxBancaPropria.Controls.Add(Me.LabelBicBanca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.LabelIbanBanca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.LabelAgenziaBanca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.LabelBancaBanca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.LabelCodiceBanca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.CancellaDatiBanca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.Bic)
        Me.GroupBoxBancaPropria.Controls.Add(Me.CodiceBanca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.Label76)
        Me.GroupBoxBancaPropria.Controls.Add(Me.Iban)
        Me.GroupBoxBancaPropria.Controls.Add(Me.Banca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.Agenzia)
        Me.GroupBoxBancaPropria.Controls.Add(Me.InserisciBanca)
        Me.GroupBoxBancaPropria.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxBancaPropria.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxBancaPropria.Location = New System.Drawing.Point(1, -4)
        Me.GroupBoxBancaPropria.Name = "GroupBoxBancaPropria"
        Me.GroupBoxBancaPropria.Size = New System.Drawing.Size(192, 183)
        Me.GroupBoxBancaPropria.TabIndex = 199
        Me.GroupBoxBancaPropria.TabStop = False
        Me.LabelBicBanca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelBicBanca.BackColor = System.Drawing.Color.White
        Me.LabelBicBanca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelBicBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBicBanca.ForeColor = System.Drawing.Color.Silver
        Me.LabelBicBanca.Location = New System.Drawing.Point(4, 100)
        Me.LabelBicBanca.Name = "LabelBicBanca"
        Me.LabelBicBanca.Size = New System.Drawing.Size(184, NumColOrdinaAFornitore)
        Me.LabelBicBanca.TabIndex = 275
        Me.LabelBicBanca.Text = "Bic ..."
        Me.LabelBicBanca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelIbanBanca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelIbanBanca.BackColor = System.Drawing.Color.White
        Me.LabelIbanBanca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelIbanBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelIbanBanca.ForeColor = System.Drawing.Color.Silver
        Me.LabelIbanBanca.Location = New System.Drawing.Point(3, 78)
        Me.LabelIbanBanca.Name = "LabelIbanBanca"
        Me.LabelIbanBanca.Size = New System.Drawing.Size(184, NumColOrdinaAFornitore)
        Me.LabelIbanBanca.TabIndex = 274
        Me.LabelIbanBanca.Text = "Iban ..."
        Me.LabelIbanBanca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelAgenziaBanca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAgenziaBanca.BackColor = System.Drawing.Color.White
        Me.LabelAgenziaBanca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelAgenziaBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAgenziaBanca.ForeColor = System.Drawing.Color.Silver
        Me.LabelAgenziaBanca.Location = New System.Drawing.Point(4, 56)
        Me.LabelAgenziaBanca.Name = "LabelAgenziaBanca"
        Me.LabelAgenziaBanca.Size = New System.Drawing.Size(184, NumColOrdinaAFornitore)
        Me.LabelAgenziaBanca.TabIndex = 273
        Me.LabelAgenziaBanca.Text = "Agenzia ..."
        Me.LabelAgenziaBanca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelBancaBanca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelBancaBanca.BackColor = System.Drawing.Color.White
        Me.LabelBancaBanca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelBancaBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBancaBanca.ForeColor = System.Drawing.Color.Silver
        Me.LabelBancaBanca.Location = New System.Drawing.Point(4, 34)
        Me.LabelBancaBanca.Name = "LabelBancaBanca"
        Me.LabelBancaBanca.Size = New System.Drawing.Size(184, NumColOrdinaAFornitore)
        Me.LabelBancaBanca.TabIndex = 272
        Me.LabelBancaBanca.Text = "Banca ..."
        Me.LabelBancaBanca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelCodiceBanca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCodiceBanca.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelCodiceBanca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceBanca.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceBanca.Location = New System.Drawing.Point(4, NumColPrezzoTotale)
        Me.LabelCodiceBanca.Name = "LabelCodiceBanca"
        Me.LabelCodiceBanca.Size = New System.Drawing.Size(93, NumColPulsanteSu)
        Me.LabelCodiceBanca.TabIndex = 268
        Me.LabelCodiceBanca.Text = "Codice"
        Me.LabelCodiceBanca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CancellaDatiBanca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancellaDatiBanca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaDatiBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaDatiBanca.ForeColor = System.Drawing.SystemColors.InfoText
        Me.CancellaDatiBanca.Image = CType(resources.GetObject("CancellaDatiBanca.Image"), System.Drawing.Image)
        Me.CancellaDatiBanca.Location = New System.Drawing.Point(166, 8)
        Me.CancellaDatiBanca.Name = "CancellaDatiBanca"
        Me.CancellaDatiBanca.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.CancellaDatiBanca.TabIndex = 200
        Me.CancellaDatiBanca.TabStop = False
        Me.CancellaDatiBanca.UseVisualStyleBackColor = True
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Gray
        Me.Label76.Location = New System.Drawing.Point(4, 149)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(172, NumColScadenzaLotto)
        Me.Label76.TabIndex = 179
        Me.Label76.Text = "Banca propria alla quale si intende" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ricevere il pagamento"
        Me.DataLiquidazioneIva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataLiquidazioneIva.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataLiquidazioneIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataLiquidazioneIva.ForeColor = System.Drawing.Color.Black
        Me.DataLiquidazioneIva.Location = New System.Drawing.Point(172, NumColPrezzoTotale)
        Me.DataLiquidazioneIva.Name = "DataLiquidazioneIva"
        Me.DataLiquidazioneIva.ReadOnly = True
        Me.DataLiquidazioneIva.Size = New System.Drawing.Size(73, NumColPulsanteSu)
        Me.DataLiquidazioneIva.TabIndex = 135
        Me.DataLiquidazioneIva.TabStop = False
        Me.DataLiquidazioneIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GroupBox3.Controls.Add(Me.ConfiguraAspettoBeni)
        Me.GroupBox3.Controls.Add(Me.ConfiguraPorto)
        Me.GroupBox3.Controls.Add(Me.ConfiguraCausale)
        Me.GroupBox3.Controls.Add(Me.ConfiguraTrasportoAMezzoDi)
        Me.GroupBox3.Controls.Add(Me.CaricaDatiUltimoDocumento)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.ProponiDataEOraInizioTrasporto)
        Me.GroupBox3.Controls.Add(Me.Label79)
        Me.GroupBox3.Controls.Add(Me.Porto)
        Me.GroupBox3.Controls.Add(Me.Label78)
        Me.GroupBox3.Controls.Add(Me.UMPeso)
        Me.GroupBox3.Controls.Add(Me.Peso)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Colli)
        Me.GroupBox3.Controls.Add(Me.Aspetto)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.Causale)
        Me.GroupBox3.Controls.Add(Me.OraInizioTrasporto)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.TrasportoAMezzoDi)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.DataInizioTrasporto)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox3.Location = New System.Drawing.Point(7, 31)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(573, 217)
        Me.GroupBox3.TabIndex = NumColPrezzoTotale
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dati Generali"
        Me.ConfiguraAspettoBeni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraAspettoBeni.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraAspettoBeni.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraAspettoBeni.Location = New System.Drawing.Point(543, 91)
        Me.ConfiguraAspettoBeni.Name = "ConfiguraAspettoBeni"
        Me.ConfiguraAspettoBeni.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.ConfiguraAspettoBeni.TabIndex = 289
        Me.ConfiguraAspettoBeni.TabStop = False
        Me.ConfiguraAspettoBeni.Text = "«"
        Me.ConfiguraAspettoBeni.UseVisualStyleBackColor = True
        Me.ConfiguraPorto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraPorto.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraPorto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraPorto.Location = New System.Drawing.Point(543, 66)
        Me.ConfiguraPorto.Name = "ConfiguraPorto"
        Me.ConfiguraPorto.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.ConfiguraPorto.TabIndex = 288
        Me.ConfiguraPorto.TabStop = False
        Me.ConfiguraPorto.Text = "«"
        Me.ConfiguraPorto.UseVisualStyleBackColor = True
        Me.ConfiguraCausale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraCausale.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraCausale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraCausale.Location = New System.Drawing.Point(293, 66)
        Me.ConfiguraCausale.Name = "ConfiguraCausale"
        Me.ConfiguraCausale.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.ConfiguraCausale.TabIndex = 287
        Me.ConfiguraCausale.TabStop = False
        Me.ConfiguraCausale.Text = "«"
        Me.ConfiguraCausale.UseVisualStyleBackColor = True
        Me.ConfiguraTrasportoAMezzoDi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraTrasportoAMezzoDi.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraTrasportoAMezzoDi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraTrasportoAMezzoDi.Location = New System.Drawing.Point(543, NumColOrdinaAFornitore)
        Me.ConfiguraTrasportoAMezzoDi.Name = "ConfiguraTrasportoAMezzoDi"
        Me.ConfiguraTrasportoAMezzoDi.Size = New System.Drawing.Size(NumColIvato, NumColIvato)
        Me.ConfiguraTrasportoAMezzoDi.TabIndex = 286
        Me.ConfiguraTrasportoAMezzoDi.TabStop = False
        Me.ConfiguraTrasportoAMezzoDi.Text = "«"
        Me.ConfiguraTrasportoAMezzoDi.UseVisualStyleBackColor = True
        Me.CaricaDatiUltimoDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CaricaDatiUltimoDocumento.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CaricaDatiUltimoDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CaricaDatiUltimoDocumento.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CaricaDatiUltimoDocumento.Location = New System.Drawing.Point(384, 116)
        Me.CaricaDatiUltimoDocumento.Name = "CaricaDatiUltimoDocumento"
        Me.CaricaDatiUltimoDocumento.Size = New System.Drawing.Size(184, NumColImponibile)
        Me.CaricaDatiUltimoDocumento.TabIndex = 188
        Me.CaricaDatiUltimoDocumento.TabStop = False
        Me.CaricaDatiUltimoDocumento.Text = "<< Dati ultimo documento"
        Me.CaricaDatiUltimoDocumento.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CaricaDatiUltimoDocumento.UseVisualStyleBackColor = True
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(204, 143)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, NumColCarica)
        Me.Label25.TabIndex = 187
        Me.Label25.Text = "Peso:"
        Me.ProponiDataEOraInizioTrasporto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ProponiDataEOraInizioTrasporto.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProponiDataEOraInizioTrasporto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ProponiDataEOraInizioTrasporto.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ProponiDataEOraInizioTrasporto.Location = New System.Drawing.Point(384, 43)
        Me.ProponiDataEOraInizioTrasporto.Name = "ProponiDataEOraInizioTrasporto"
        Me.ProponiDataEOraInizioTrasporto.Size = New System.Drawing.Size(184, NumColImponibile)
        Me.ProponiDataEOraInizioTrasporto.TabIndex = 186
        Me.ProponiDataEOraInizioTrasporto.TabStop = False
        Me.ProponiDataEOraInizioTrasporto.Text = "<< Proponi"
        Me.ProponiDataEOraInizioTrasporto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ProponiDataEOraInizioTrasporto.UseVisualStyleBackColor = True
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label79.Location = New System.Drawing.Point(340, 70)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(39, NumColCarica)
        Me.Label79.TabIndex = 46
        Me.Label79.Text = "Porto:"
        Me.Porto.BackColor = System.Drawing.Color.White
        Me.Porto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Porto.FormattingEnabled = True
        Me.Porto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Porto.ItemHeight = NumColCarica
        Me.Porto.Location = New System.Drawing.Point(385, 67)
        Me.Porto.MaxDropDownItems = 30
        Me.Porto.MaxLength = 255
        Me.Porto.Name = "Porto"
        Me.Porto.Size = New System.Drawing.Size(157, NumColImponibile)
        Me.Porto.TabIndex = 4
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label78.Location = New System.Drawing.Point(99, 143)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(34, NumColCarica)
        Me.Label78.TabIndex = 44
        Me.Label78.Text = "U.M.:"
        Me.UMPeso.BackColor = System.Drawing.Color.White
        Me.UMPeso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UMPeso.Location = New System.Drawing.Point(137, 140)
        Me.UMPeso.MaxLength = 255
        Me.UMPeso.Name = "UMPeso"
        Me.UMPeso.Size = New System.Drawing.Size(56, NumColPulsanteSu)
        Me.UMPeso.TabIndex = 8
        Me.Peso.BackColor = System.Drawing.Color.White
        Me.Peso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Peso.Location = New System.Drawing.Point(247, 141)
        Me.Peso.MaxLength = 255
        Me.Peso.Name = "Peso"
        Me.Peso.Size = New System.Drawing.Size(56, NumColPulsanteSu)
        Me.Peso.TabIndex = 7
        Me.Peso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(81, 120)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(52, NumColCarica)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "N° Colli:"
        Me.Colli.BackColor = System.Drawing.Color.White
        Me.Colli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Colli.Location = New System.Drawing.Point(137, 117)
        Me.Colli.MaxLength = 255
        Me.Colli.Name = "Colli"
        Me.Colli.Size = New System.Drawing.Size(56, NumColPulsanteSu)
        Me.Colli.TabIndex = 6
        Me.Colli.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Aspetto.BackColor = System.Drawing.Color.White
        Me.Aspetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Aspetto.FormattingEnabled = True
        Me.Aspetto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Aspetto.ItemHeight = NumColCarica
        Me.Aspetto.Location = New System.Drawing.Point(137, 92)
        Me.Aspetto.MaxDropDownItems = 30
        Me.Aspetto.MaxLength = 255
        Me.Aspetto.Name = "Aspetto"
        Me.Aspetto.Size = New System.Drawing.Size(405, NumColImponibile)
        Me.Aspetto.TabIndex = 5
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(77, 70)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(57, NumColCarica)
        Me.Label23.TabIndex = NumColNumeroLotto
        Me.Label23.Text = "Causale:"
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(36, 95)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(98, NumColCarica)
        Me.Label22.TabIndex = NumColCodiceMagazzino
        Me.Label22.Text = "Aspetto dei beni:"
        Me.Causale.BackColor = System.Drawing.Color.White
        Me.Causale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Causale.FormattingEnabled = True
        Me.Causale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Causale.ItemHeight = NumColCarica
        Me.Causale.Location = New System.Drawing.Point(137, 67)
        Me.Causale.MaxDropDownItems = 30
        Me.Causale.MaxLength = 255
        Me.Causale.Name = "Causale"
        Me.Causale.Size = New System.Drawing.Size(155, NumColImponibile)
        Me.Causale.TabIndex = 3
        Me.OraInizioTrasporto.BackColor = System.Drawing.Color.White
        Me.OraInizioTrasporto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OraInizioTrasporto.Location = New System.Drawing.Point(217, 44)
        Me.OraInizioTrasporto.MaxLength = 255
        Me.OraInizioTrasporto.Name = "OraInizioTrasporto"
        Me.OraInizioTrasporto.Size = New System.Drawing.Size(75, NumColPulsanteSu)
        Me.OraInizioTrasporto.TabIndex = 2
        Me.OraInizioTrasporto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Location = New System.Drawing.Point(291, 46)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, NumColCarica)
        Me.Label21.TabIndex = NumColImponibile
        Me.Label21.Text = "(inizio trasporto)"
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(NumColPrezzoTotale, NumColPulsanteGiu)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(124, NumColCarica)
        Me.Label20.TabIndex = NumColPulsanteGiu
        Me.Label20.Text = "Trasporto a mezzo di:"
        Me.TrasportoAMezzoDi.BackColor = System.Drawing.Color.White
        Me.TrasportoAMezzoDi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrasportoAMezzoDi.FormattingEnabled = True
        Me.TrasportoAMezzoDi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TrasportoAMezzoDi.ItemHeight = NumColCarica
        Me.TrasportoAMezzoDi.Location = New System.Drawing.Point(137, NumColEvaso)
        Me.TrasportoAMezzoDi.MaxDropDownItems = 30
        Me.TrasportoAMezzoDi.MaxLength = 255
        Me.TrasportoAMezzoDi.Name = "TrasportoAMezzoDi"
        Me.TrasportoAMezzoDi.Size = New System.Drawing.Size(405, NumColImponibile)
        Me.TrasportoAMezzoDi.TabIndex = 0
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(69, 47)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(65, NumColCarica)
        Me.Label19.TabIndex = NumColScarica
        Me.Label19.Text = "Data / Ora:"
        Me.DataInizioTrasporto.BackColor = System.Drawing.Color.White
        Me.DataInizioTrasporto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataInizioTrasporto.Location = New System.Drawing.Point(137, 44)
        Me.DataInizioTrasporto.MaxLength = 255
        Me.DataInizioTrasporto.Name = "DataInizioTrasporto"
        Me.DataInizioTrasporto.Size = New System.Drawing.Size(78, NumColPulsanteSu)
        Me.DataInizioTrasporto.TabIndex = 1
        Me.DataInizioTrasporto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GroupBox9.Controls.Add(Me.ResetCampiVettore)
        Me.GroupBox9.Controls.Add(Me.IndiceVettore)
        Me.GroupBox9.Controls.Add(Me.CodiceVettore)
        Me.GroupBox9.Controls.Add(Me.NumeroIscrizioneAlboVettore)
        Me.GroupBox9.Controls.Add(Me.Label47)
        Me.GroupBox9.Controls.Add(Me.PartitaIvaVettore)
        Me.GroupBox9.Controls.Add(Me.ProvinciaVettore)
        Me.GroupBox9.Controls.Add(Me.ComuneVettore)
        Me.GroupBox9.Controls.Add(Me.Label48)
        Me.GroupBox9.Controls.Add(Me.CapVettore)
        Me.GroupBox9.Controls.Add(Me.Label49)
        Me.GroupBox9.Controls.Add(Me.IndirizzoVettore)
        Me.GroupBox9.Controls.Add(Me.Label50)
        Me.GroupBox9.Controls.Add(Me.RagioneSocialeVettore)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox9.Location = New System.Drawing.Point(629, 31)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(409, 116)
        Me.GroupBox9.TabIndex = NumColRitenuta
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Vettore"
        Me.ResetCampiVettore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiVettore.ForeColor = System.Drawing.Color.Black
        Me.ResetCampiVettore.Image = CType(resources.GetObject("ResetCampiVettore.Image"), System.Drawing.Image)
        Me.ResetCampiVettore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ResetCampiVettore.Location = New System.Drawing.Point(377, NumColCarica)
        Me.ResetCampiVettore.Name = "ResetCampiVettore"
        Me.ResetCampiVettore.Size = New System.Drawing.Size(NumColIva, NumColImponibile)
        Me.ResetCampiVettore.TabIndex = 173
        Me.ResetCampiVettore.TabStop = False
        Me.ResetCampiVettore.UseVisualStyleBackColor = True
        Me.IndiceVettore.BackColor = System.Drawing.Color.Red
        Me.IndiceVettore.FormattingEnabled = True
        Me.IndiceVettore.Location = New System.Drawing.Point(NumColArticolo, 41)
        Me.IndiceVettore.Name = "IndiceVettore"
        Me.IndiceVettore.Size = New System.Drawing.Size(48, NumColImponibile)
        Me.IndiceVettore.TabIndex = 45
        Me.IndiceVettore.TabStop = False
        Me.IndiceVettore.Visible = False
        Me.CodiceVettore.BackColor = System.Drawing.Color.White
        Me.CodiceVettore.Enabled = False
        Me.CodiceVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceVettore.Location = New System.Drawing.Point(125, NumColOrdinaPerCliente)
        Me.CodiceVettore.MaxLength = 255
        Me.CodiceVettore.Name = "CodiceVettore"
        Me.CodiceVettore.Size = New System.Drawing.Size(48, NumColPulsanteSu)
        Me.CodiceVettore.TabIndex = 0
        Me.NumeroIscrizioneAlboVettore.BackColor = System.Drawing.Color.White
        Me.NumeroIscrizioneAlboVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroIscrizioneAlboVettore.Location = New System.Drawing.Point(249, 88)
        Me.NumeroIscrizioneAlboVettore.MaxLength = 255
        Me.NumeroIscrizioneAlboVettore.Name = "NumeroIscrizioneAlboVettore"
        Me.NumeroIscrizioneAlboVettore.Size = New System.Drawing.Size(152, NumColPulsanteSu)
        Me.NumeroIscrizioneAlboVettore.TabIndex = 8
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(NumColRitenuta, 91)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(112, NumColCarica)
        Me.Label47.TabIndex = 42
        Me.Label47.Text = "P.Iva / N° Iscrizione:"
        Me.PartitaIvaVettore.BackColor = System.Drawing.Color.White
        Me.PartitaIvaVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIvaVettore.Location = New System.Drawing.Point(125, 88)
        Me.PartitaIvaVettore.MaxLength = 255
        Me.PartitaIvaVettore.Name = "PartitaIvaVettore"
        Me.PartitaIvaVettore.Size = New System.Drawing.Size(122, NumColPulsanteSu)
        Me.PartitaIvaVettore.TabIndex = 7
        Me.ProvinciaVettore.BackColor = System.Drawing.Color.White
        Me.ProvinciaVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaVettore.Location = New System.Drawing.Point(363, 64)
        Me.ProvinciaVettore.MaxLength = 255
        Me.ProvinciaVettore.Name = "ProvinciaVettore"
        Me.ProvinciaVettore.Size = New System.Drawing.Size(38, NumColPulsanteSu)
        Me.ProvinciaVettore.TabIndex = 6
        Me.ProvinciaVettore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ComuneVettore.BackColor = System.Drawing.Color.White
        Me.ComuneVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneVettore.Location = New System.Drawing.Point(182, 64)
        Me.ComuneVettore.MaxLength = 255
        Me.ComuneVettore.Name = "ComuneVettore"
        Me.ComuneVettore.Size = New System.Drawing.Size(179, NumColPulsanteSu)
        Me.ComuneVettore.TabIndex = 5
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(NumColPrezzoTotale, 67)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(113, NumColCarica)
        Me.Label48.TabIndex = 41
        Me.Label48.Text = "Cap / Comune / Pr.:"
        Me.CapVettore.BackColor = System.Drawing.Color.White
        Me.CapVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapVettore.Location = New System.Drawing.Point(125, 64)
        Me.CapVettore.MaxLength = 255
        Me.CapVettore.Name = "CapVettore"
        Me.CapVettore.Size = New System.Drawing.Size(55, NumColPulsanteSu)
        Me.CapVettore.TabIndex = 4
        Me.CapVettore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(69, 44)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(54, NumColCarica)
        Me.Label49.TabIndex = 39
        Me.Label49.Text = "Indirizzo:"
        Me.IndirizzoVettore.BackColor = System.Drawing.Color.White
        Me.IndirizzoVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoVettore.Location = New System.Drawing.Point(125, 41)
        Me.IndirizzoVettore.MaxLength = 255
        Me.IndirizzoVettore.Name = "IndirizzoVettore"
        Me.IndirizzoVettore.Size = New System.Drawing.Size(276, NumColPulsanteSu)
        Me.IndirizzoVettore.TabIndex = 3
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(NumColCodiceMagazzino, NumColSeriale)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(95, NumColCarica)
        Me.Label50.TabIndex = 34
        Me.Label50.Text = "Cod. / Rag Soc.:"
        Me.RagioneSocialeVettore.BackColor = System.Drawing.Color.White
        Me.RagioneSocialeVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeVettore.FormattingEnabled = True
        Me.RagioneSocialeVettore.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSocialeVettore.ItemHeight = NumColCarica
        Me.RagioneSocialeVettore.Location = New System.Drawing.Point(175, 16)
        Me.RagioneSocialeVettore.MaxDropDownItems = 30
        Me.RagioneSocialeVettore.MaxLength = 255
        Me.RagioneSocialeVettore.Name = "RagioneSocialeVettore"
        Me.RagioneSocialeVettore.Size = New System.Drawing.Size(200, NumColImponibile)
        Me.RagioneSocialeVettore.TabIndex = 1
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.ResetCampiAutomezzo)
        Me.GroupBox6.Controls.Add(Me.DescrizioneAutomezzo)
        Me.GroupBox6.Controls.Add(Me.Proprietario)
        Me.GroupBox6.Controls.Add(Me.Targa)
        Me.GroupBox6.Controls.Add(Me.Label37)
        Me.GroupBox6.Controls.Add(Me.Modello)
        Me.GroupBox6.Controls.Add(Me.Label36)
        Me.GroupBox6.Controls.Add(Me.CodiceAutomezzo)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox6.Location = New System.Drawing.Point(629, 150)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(411, 97)
        Me.GroupBox6.TabIndex = NumColEnasarco
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Automezzo"
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(56, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, NumColCarica)
        Me.Label15.TabIndex = 174
        Me.Label15.Text = "Targa / Prop.:"
        Me.ResetCampiAutomezzo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiAutomezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiAutomezzo.ForeColor = System.Drawing.Color.Black
        Me.ResetCampiAutomezzo.Image = CType(resources.GetObject("ResetCampiAutomezzo.Image"), System.Drawing.Image)
        Me.ResetCampiAutomezzo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ResetCampiAutomezzo.Location = New System.Drawing.Point(377, 16)
        Me.ResetCampiAutomezzo.Name = "ResetCampiAutomezzo"
        Me.ResetCampiAutomezzo.Size = New System.Drawing.Size(NumColIva, NumColImponibile)
        Me.ResetCampiAutomezzo.TabIndex = 173
        Me.ResetCampiAutomezzo.TabStop = False
        Me.ResetCampiAutomezzo.UseVisualStyleBackColor = True
        Me.DescrizioneAutomezzo.BackColor = System.Drawing.Color.White
        Me.DescrizioneAutomezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneAutomezzo.Location = New System.Drawing.Point(198, NumColOrdinaPerCliente)
        Me.DescrizioneAutomezzo.MaxLength = 255
        Me.DescrizioneAutomezzo.Name = "DescrizioneAutomezzo"
        Me.DescrizioneAutomezzo.Size = New System.Drawing.Size(177, NumColPulsanteSu)
        Me.DescrizioneAutomezzo.TabIndex = 1
        Me.Proprietario.BackColor = System.Drawing.Color.White
        Me.Proprietario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Proprietario.Location = New System.Drawing.Point(212, 64)
        Me.Proprietario.MaxLength = 255
        Me.Proprietario.Name = "Proprietario"
        Me.Proprietario.Size = New System.Drawing.Size(189, NumColPulsanteSu)
        Me.Proprietario.TabIndex = 4
        Me.Targa.BackColor = System.Drawing.Color.White
        Me.Targa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Targa.Location = New System.Drawing.Point(138, 64)
        Me.Targa.MaxLength = 255
        Me.Targa.Name = "Targa"
        Me.Targa.Size = New System.Drawing.Size(72, NumColPulsanteSu)
        Me.Targa.TabIndex = 3
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(82, 44)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, NumColCarica)
        Me.Label37.TabIndex = 34
        Me.Label37.Text = "Modello:"
        Me.Modello.BackColor = System.Drawing.Color.White
        Me.Modello.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Modello.Location = New System.Drawing.Point(138, 41)
        Me.Modello.MaxLength = 255
        Me.Modello.Name = "Modello"
        Me.Modello.Size = New System.Drawing.Size(263, NumColPulsanteSu)
        Me.Modello.TabIndex = 2
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(NumColEnasarco, NumColEvaso)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(123, NumColCarica)
        Me.Label36.TabIndex = NumColPulsanteGiu
        Me.Label36.Text = "Codice / Descrizione:"
        Me.CodiceAutomezzo.BackColor = System.Drawing.Color.White
        Me.CodiceAutomezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAutomezzo.FormattingEnabled = True
        Me.CodiceAutomezzo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceAutomezzo.ItemHeight = NumColCarica
        Me.CodiceAutomezzo.Location = New System.Drawing.Point(138, 16)
        Me.CodiceAutomezzo.MaxDropDownItems = 30
        Me.CodiceAutomezzo.MaxLength = 255
        Me.CodiceAutomezzo.Name = "CodiceAutomezzo"
        Me.CodiceAutomezzo.Size = New System.Drawing.Size(58, NumColImponibile)
        Me.CodiceAutomezzo.TabIndex = 0
        Me.NoteDocumento.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteDocumento.BackColor = System.Drawing.Color.White
        Me.NoteDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteDocumento.Location = New System.Drawing.Point(3, NumColIvato)
        Me.NoteDocumento.Multiline = True
        Me.NoteDocumento.Name = "NoteDocumento"
        Me.NoteDocumento.Size = New System.Drawing.Size(1046, 254)
        Me.NoteDocumento.TabIndex = 0
        Me.InfoArticoloNonDisponibile.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoArticoloNonDisponibile.ForeColor = System.Drawing.Color.Maroon
        Me.InfoArticoloNonDisponibile.Location = New System.Drawing.Point(5, 8)
        Me.InfoArticoloNonDisponibile.Name = "InfoArticoloNonDisponibile"
        Me.InfoArticoloNonDisponibile.Size = New System.Drawing.Size(817, NumColScarica)
        Me.InfoArticoloNonDisponibile.TabIndex = 270
        Me.InfoArticoloNonDisponibile.Text = "ATTENZIONE! Articolo non disponibile in magazzino ..."
        Me.InfoArticoloNonDisponibile.Visible = False
        Me.DeselezionaEvaso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeselezionaEvaso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeselezionaEvaso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeselezionaEvaso.ForeColor = System.Drawing.Color.Black
        Me.DeselezionaEvaso.Image = CType(resources.GetObject("DeselezionaEvaso.Image"), System.Drawing.Image)
        Me.DeselezionaEvaso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeselezionaEvaso.Location = New System.Drawing.Point(1, 160)
        Me.DeselezionaEvaso.Name = "DeselezionaEvaso"
        Me.DeselezionaEvaso.Size = New System.Drawing.Size(190, NumColImponibile)
        Me.DeselezionaEvaso.TabIndex = 182
        Me.DeselezionaEvaso.TabStop = False
        Me.DeselezionaEvaso.Text = "Reset Evasi"
        Me.DeselezionaEvaso.UseVisualStyleBackColor = True
        Me.SelezionaEvaso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaEvaso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaEvaso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaEvaso.ForeColor = System.Drawing.Color.Black
        Me.SelezionaEvaso.Image = CType(resources.GetObject("SelezionaEvaso.Image"), System.Drawing.Image)
        Me.SelezionaEvaso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaEvaso.Location = New System.Drawing.Point(1, 138)
        Me.SelezionaEvaso.Name = "SelezionaEvaso"
        Me.SelezionaEvaso.Size = New System.Drawing.Size(190, NumColImponibile)
        Me.SelezionaEvaso.TabIndex = 181
        Me.SelezionaEvaso.TabStop = False
        Me.SelezionaEvaso.Text = "Evadi Tutte"
        Me.SelezionaEvaso.UseVisualStyleBackColor = True
        Me.DeselezionaRitenute.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeselezionaRitenute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeselezionaRitenute.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeselezionaRitenute.ForeColor = System.Drawing.Color.Black
        Me.DeselezionaRitenute.Image = CType(resources.GetObject("DeselezionaRitenute.Image"), System.Drawing.Image)
        Me.DeselezionaRitenute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DeselezionaRitenute.Location = New System.Drawing.Point(1, 72)
        Me.DeselezionaRitenute.Name = "DeselezionaRitenute"
        Me.DeselezionaRitenute.Size = New System.Drawing.Size(190, NumColImponibile)
        Me.DeselezionaRitenute.TabIndex = 179
        Me.DeselezionaRitenute.TabStop = False
        Me.DeselezionaRitenute.Text = "Deseleziona Ritenute"
        Me.DeselezionaRitenute.UseVisualStyleBackColor = True
        Me.SelezionaRitenute.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelezionaRitenute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaRitenute.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaRitenute.ForeColor = System.Drawing.Color.Black
        Me.SelezionaRitenute.Image = CType(resources.GetObject("SelezionaRitenute.Image"), System.Drawing.Image)
        Me.SelezionaRitenute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaRitenute.Location = New System.Drawing.Point(1, 50)
        Me.SelezionaRitenute.Name = "SelezionaRitenute"
        Me.SelezionaRitenute.Size = New System.Drawing.Size(190, NumColImponibile)
        Me.SelezionaRitenute.TabIndex = 178
        Me.SelezionaRitenute.TabStop = False
        Me.SelezionaRitenute.Text = "Seleziona Ritenute"
        Me.SelezionaRitenute.UseVisualStyleBackColor = True
        Me.InfoRighe.BackColor = System.Drawing.Color.White
        Me.InfoRighe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoRighe.ForeColor = System.Drawing.Color.DimGray
        Me.InfoRighe.Location = New System.Drawing.Point(5, 8)
        Me.InfoRighe.Name = "InfoRighe"
        Me.InfoRighe.Size = New System.Drawing.Size(1037, NumColScarica)
        Me.InfoRighe.TabIndex = 114
        Me.AggiornaPrezziArticoli.AutoSize = True
        Me.AggiornaPrezziArticoli.Checked = True
        Me.AggiornaPrezziArticoli.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AggiornaPrezziArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaPrezziArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiornaPrezziArticoli.ForeColor = System.Drawing.Color.Black
        Me.AggiornaPrezziArticoli.Location = New System.Drawing.Point(6, 34)
        Me.AggiornaPrezziArticoli.Name = "AggiornaPrezziArticoli"
        Me.AggiornaPrezziArticoli.Size = New System.Drawing.Size(148, NumColEvaso)
        Me.AggiornaPrezziArticoli.TabIndex = 199
        Me.AggiornaPrezziArticoli.TabStop = False
        Me.AggiornaPrezziArticoli.Text = "Aggiorna prezzi articoli"
        Me.AggiornaPrezziArticoli.UseVisualStyleBackColor = True
        Me.AggiornaPrezziArticoli.Visible = False
        Me.TabControlTotali.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlTotali.Controls.Add(Me.TabPageImporti)
        Me.TabControlTotali.Controls.Add(Me.TabPageQuantita)
        Me.TabControlTotali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlTotali.ItemSize = New System.Drawing.Size(50, NumColOrdinaAFornitore)
        Me.TabControlTotali.Location = New System.Drawing.Point(1059, 574)
        Me.TabControlTotali.Name = "TabControlTotali"
        Me.TabControlTotali.SelectedIndex = 0
        Me.TabControlTotali.Size = New System.Drawing.Size(203, 110)
        Me.TabControlTotali.TabIndex = 268
        Me.TabControlTotali.TabStop = False
        Me.TabPageImporti.Controls.Add(Me.GrigliaTotaliImporti)
        Me.TabPageImporti.Location = New System.Drawing.Point(4, NumColPulsanteGiu)
        Me.TabPageImporti.Name = "TabPageImporti"
        Me.TabPageImporti.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageImporti.Size = New System.Drawing.Size(195, 84)
    End Sub
End Class
