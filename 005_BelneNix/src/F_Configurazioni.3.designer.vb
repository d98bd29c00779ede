Partial Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configurazioni))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Label17.Text = "Decimali sul Prezzo:"
        '
        'DecimaliPrezzo
        '
        DecimaliPrezzo.BackColor = System.Drawing.Color.White
        DecimaliPrezzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DecimaliPrezzo.Location = New System.Drawing.Point(136, 51)
        DecimaliPrezzo.MaxLength = 50
        DecimaliPrezzo.Name = "DecimaliPrezzo"
        DecimaliPrezzo.Size = New System.Drawing.Size(31, 21)
        DecimaliPrezzo.TabIndex = 10
        DecimaliPrezzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox14
        '
        GroupBox14.Controls.Add(Label68)
        GroupBox14.Controls.Add(PercentualeCalcoloRitenutaProposta)
        GroupBox14.Controls.Add(Label30)
        GroupBox14.Controls.Add(Label32)
        GroupBox14.Controls.Add(RitenutaAccontoProposta)
        GroupBox14.ForeColor = System.Drawing.SystemColors.MenuHighlight
        GroupBox14.Location = New System.Drawing.Point(257, -1)
        GroupBox14.Name = "GroupBox14"
        GroupBox14.Size = New System.Drawing.Size(707, 40)
        GroupBox14.TabIndex = 9
        GroupBox14.TabStop = False
        '
        'Label68
        '
        Label68.AutoSize = True
        Label68.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Label68.Location = New System.Drawing.Point(267, 16)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(104, 15)
        Label68.TabIndex = 16
        Label68.Text = "%  dell'imponibile"
        '
        'PercentualeCalcoloRitenutaProposta
        '
        PercentualeCalcoloRitenutaProposta.BackColor = System.Drawing.Color.White
        PercentualeCalcoloRitenutaProposta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PercentualeCalcoloRitenutaProposta.Location = New System.Drawing.Point(216, 13)
        PercentualeCalcoloRitenutaProposta.MaxLength = 50
        PercentualeCalcoloRitenutaProposta.Name = "PercentualeCalcoloRitenutaProposta"
        PercentualeCalcoloRitenutaProposta.Size = New System.Drawing.Size(49, 21)
        PercentualeCalcoloRitenutaProposta.TabIndex = 15
        PercentualeCalcoloRitenutaProposta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Label30.Location = New System.Drawing.Point(173, 16)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(41, 15)
        Label30.TabIndex = 14
        Label30.Text = "%  sul"
        '
        'Label32
        '
        Label32.AutoSize = True
        Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Label32.Location = New System.Drawing.Point(4, 16)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(117, 15)
        Label32.TabIndex = 11
        Label32.Text = "Ritenuta d'Acconto:"
        '
        'RitenutaAccontoProposta
        '
        RitenutaAccontoProposta.BackColor = System.Drawing.Color.White
        RitenutaAccontoProposta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RitenutaAccontoProposta.Location = New System.Drawing.Point(131, 13)
        RitenutaAccontoProposta.MaxLength = 50
        RitenutaAccontoProposta.Name = "RitenutaAccontoProposta"
        RitenutaAccontoProposta.Size = New System.Drawing.Size(40, 21)
        RitenutaAccontoProposta.TabIndex = 10
        RitenutaAccontoProposta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox31
        '
        GroupBox31.Controls.Add(Label70)
        GroupBox31.Controls.Add(IvaPerCassa)
        GroupBox31.Controls.Add(Label69)
        GroupBox31.Controls.Add(ImportoMinimoLiquidazioneIva)
        GroupBox31.ForeColor = System.Drawing.SystemColors.MenuHighlight
        GroupBox31.Location = New System.Drawing.Point(257, 36)
        GroupBox31.Name = "GroupBox31"
        GroupBox31.Size = New System.Drawing.Size(707, 40)
        GroupBox31.TabIndex = 17
        GroupBox31.TabStop = False
        '
        'Label70
        '
        Label70.AutoSize = True
        Label70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Label70.Location = New System.Drawing.Point(280, 16)
        Label70.Name = "Label70"
        Label70.Size = New System.Drawing.Size(107, 15)
        Label70.TabIndex = 18
        Label70.Text = "/       Iva per cassa"
        '
        'IvaPerCassa
        '
        IvaPerCassa.AutoSize = True
        IvaPerCassa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        IvaPerCassa.Cursor = System.Windows.Forms.Cursors.Hand
        IvaPerCassa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        IvaPerCassa.ForeColor = System.Drawing.Color.Black
        IvaPerCassa.Location = New System.Drawing.Point(493, 14)
        IvaPerCassa.Name = "IvaPerCassa"
        IvaPerCassa.Size = New System.Drawing.Size(207, 19)
        IvaPerCassa.TabIndex = 17
        IvaPerCassa.Text = "Abilita ""Esigibilità differita"" dell'iva"
        IvaPerCassa.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Label69.AutoSize = True
        Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Label69.Location = New System.Drawing.Point(5, 15)
        Label69.Name = "Label69"
        Label69.Size = New System.Drawing.Size(201, 15)
        Label69.TabIndex = 16
        Label69.Text = "Importo minimo di liquidazione iva:"
        '
        'ImportoMinimoLiquidazioneIva
        '
        ImportoMinimoLiquidazioneIva.BackColor = System.Drawing.Color.White
        ImportoMinimoLiquidazioneIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ImportoMinimoLiquidazioneIva.Location = New System.Drawing.Point(216, 13)
        ImportoMinimoLiquidazioneIva.MaxLength = 50
        ImportoMinimoLiquidazioneIva.Name = "ImportoMinimoLiquidazioneIva"
        ImportoMinimoLiquidazioneIva.Size = New System.Drawing.Size(49, 21)
        ImportoMinimoLiquidazioneIva.TabIndex = 15
        ImportoMinimoLiquidazioneIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox41
        '
        GroupBox41.Controls.Add(PasswordFE)
        GroupBox41.Controls.Add(CodiceClienteFE)
        GroupBox41.Controls.Add(Label103)
        GroupBox41.Location = New System.Drawing.Point(257, 73)
        GroupBox41.Name = "GroupBox41"
        GroupBox41.Size = New System.Drawing.Size(707, 54)
        GroupBox41.TabIndex = 20
        GroupBox41.TabStop = False
        '
        'PasswordFE
        '
        PasswordFE.BackColor = System.Drawing.Color.White
        PasswordFE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PasswordFE.Location = New System.Drawing.Point(266, 28)
        PasswordFE.MaxLength = 50
        PasswordFE.Name = "PasswordFE"
        PasswordFE.Size = New System.Drawing.Size(437, 21)
        PasswordFE.TabIndex = 237
        '
        'CodiceClienteFE
        '
        CodiceClienteFE.BackColor = System.Drawing.Color.White
        CodiceClienteFE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CodiceClienteFE.Location = New System.Drawing.Point(4, 28)
        CodiceClienteFE.MaxLength = 50
        CodiceClienteFE.Name = "CodiceClienteFE"
        CodiceClienteFE.Size = New System.Drawing.Size(261, 21)
        CodiceClienteFE.TabIndex = 236
        '
        'Label103
        '
        Label103.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Label103.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label103.ForeColor = System.Drawing.Color.Gray
        Label103.Location = New System.Drawing.Point(3, 10)
        Label103.Name = "Label103"
        Label103.Size = New System.Drawing.Size(701, 15)
        Label103.TabIndex = 235
        Label103.Text = "Credenziali Fatturazione Elettronica"
        '
        'GroupBox25
        '
        GroupBox25.Controls.Add(Label37)
        GroupBox25.Controls.Add(FormatoNumerazioneDocumenti)
        GroupBox25.Location = New System.Drawing.Point(257, 124)
        GroupBox25.Name = "GroupBox25"
        GroupBox25.Size = New System.Drawing.Size(707, 40)
        GroupBox25.TabIndex = 12
        GroupBox25.TabStop = False
        '
        'Label37
        '
        Label37.AutoSize = True
        Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Label37.Location = New System.Drawing.Point(6, 15)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(148, 15)
        Label37.TabIndex = 14
        Label37.Text = "Numerazione documenti:"
        '
        'FormatoNumerazioneDocumenti
        '
        FormatoNumerazioneDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        FormatoNumerazioneDocumenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        FormatoNumerazioneDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        FormatoNumerazioneDocumenti.FormattingEnabled = True
        FormatoNumerazioneDocumenti.Items.AddRange(New Object() {"N.ro", "N.ro/AA", "N.ro/AAAA"})
        FormatoNumerazioneDocumenti.Location = New System.Drawing.Point(157, 12)
        FormatoNumerazioneDocumenti.Name = "FormatoNumerazioneDocumenti"
        FormatoNumerazioneDocumenti.Size = New System.Drawing.Size(86, 23)
        FormatoNumerazioneDocumenti.TabIndex = 13
        '
        'GroupBox33
        '
        GroupBox33.Controls.Add(Label92)
        GroupBox33.Controls.Add(GroupBox36)
        GroupBox33.Controls.Add(GroupBox32)
        GroupBox33.Controls.Add(GroupBox37)
        GroupBox33.ForeColor = System.Drawing.Color.Maroon
        GroupBox33.Location = New System.Drawing.Point(3, 161)
        GroupBox33.Name = "GroupBox33"
        GroupBox33.Size = New System.Drawing.Size(574, 344)
        GroupBox33.TabIndex = 19
        GroupBox33.TabStop = False
        '
        'Label92
        '
        Label92.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Label92.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label92.ForeColor = System.Drawing.Color.Gray
        Label92.Location = New System.Drawing.Point(3, 10)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(568, 15)
        Label92.TabIndex = 235
        Label92.Text = "Righe Calcolate"
        '
        'GroupBox36
        '
        GroupBox36.Controls.Add(CodiceRigaRivalsaINPS)
        GroupBox36.Controls.Add(PercentualeRivalsaINPS)
        GroupBox36.Controls.Add(TipoCassaINPSFatturaPA)
        GroupBox36.Controls.Add(Label73)
        GroupBox36.Controls.Add(Label78)
        GroupBox36.Controls.Add(Label72)
        GroupBox36.Controls.Add(Label65)
        GroupBox36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox36.ForeColor = System.Drawing.Color.DarkGray
        GroupBox36.Location = New System.Drawing.Point(8, 28)
        GroupBox36.Name = "GroupBox36"
        GroupBox36.Size = New System.Drawing.Size(556, 76)
        GroupBox36.TabIndex = 27
        GroupBox36.TabStop = False
        GroupBox36.Text = "Rivalsa INPS"
        '
        'CodiceRigaRivalsaINPS
        '
        CodiceRigaRivalsaINPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CodiceRigaRivalsaINPS.BackColor = System.Drawing.Color.White
        CodiceRigaRivalsaINPS.Enabled = False
        CodiceRigaRivalsaINPS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CodiceRigaRivalsaINPS.Location = New System.Drawing.Point(225, 19)
        CodiceRigaRivalsaINPS.MaxLength = 10
        CodiceRigaRivalsaINPS.Name = "CodiceRigaRivalsaINPS"
        CodiceRigaRivalsaINPS.Size = New System.Drawing.Size(322, 21)
        CodiceRigaRivalsaINPS.TabIndex = 18
        '
        'PercentualeRivalsaINPS
        '
        PercentualeRivalsaINPS.BackColor = System.Drawing.Color.White
        PercentualeRivalsaINPS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PercentualeRivalsaINPS.Location = New System.Drawing.Point(90, 19)
        PercentualeRivalsaINPS.MaxLength = 50
        PercentualeRivalsaINPS.Name = "PercentualeRivalsaINPS"
        PercentualeRivalsaINPS.Size = New System.Drawing.Size(31, 21)
        PercentualeRivalsaINPS.TabIndex = 10
        PercentualeRivalsaINPS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TipoCassaINPSFatturaPA
        '
        TipoCassaINPSFatturaPA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        TipoCassaINPSFatturaPA.Cursor = System.Windows.Forms.Cursors.Hand
        TipoCassaINPSFatturaPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        TipoCassaINPSFatturaPA.Enabled = False
        TipoCassaINPSFatturaPA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipoCassaINPSFatturaPA.FormattingEnabled = True
        TipoCassaINPSFatturaPA.Items.AddRange(New Object() {"", "TC01 - Cassa nazionale previdenza e assistenza avvocati e procuratori legali", "TC02 - Cassa previdenza dottori commercialisti", "TC03 - Cassa previdenza e assistenza geometri", "TC04 - Cassa nazionale previdenza e assistenza ingegneri e architetti liberi profess" & _
                            "ionisti", "TC05 - Cassa nazionale del notariato", "TC06 - Cassa nazionale previdenza e assistenza ragionieri e periti commerciali", "TC07 - Ente nazionale assistenza agenti e rappresentanti di commercio (ENASARCO)", "TC08 - Ente nazionale previdenza e assistenza consulenti del lavoro (ENPACL)", "TC09 - Ente nazionale previdenza e assistenza medici (ENPAM)", "TC10 - Ente nazionale previdenz" & _
                            "a e assistenza farmacisti (ENPAF)", "TC11 - Ente nazionale previdenza e assistenza veterinari (ENPAV)", "TC12 - Ente nazionale previdenza e assistenza impiegati dell'agricoltura (ENPAIA)", "TC13 - Fondo previdenza impiegati imprese di spedizione e agenzie marittime", "TC14 - Istituto nazionale previdenza giornalisti italiani (INPGI)", "TC15 - Opera nazionale assistenz" & _
                            "a orfani sanitari italiani (ONAOSI)", "TC16 - Cassa autonoma assistenza integrativa giornalisti italiani (CASAGIT)", "TC17 - Ente previdenza periti industriali e periti industriali laureati (EPPI)", "TC18 - Ente previdenza e assistenza pluricategoriale (EPAP)", "TC19 - Ente nazionale previdenza e assistenza biologi (ENPAB)", "TC20 - Ente nazionale previdenza e assis" & _
                            "tenza professione infermieristica (ENPAPI)", "TC21 - Ente nazionale previdenza e assistenza psicologi (ENPAP)", "TC22 - INPS"})
        TipoCassaINPSFatturaPA.Location = New System.Drawing.Point(90, 44)
        TipoCassaINPSFatturaPA.Name = "TipoCassaINPSFatturaPA"
        TipoCassaINPSFatturaPA.Size = New System.Drawing.Size(457, 23)
        TipoCassaINPSFatturaPA.TabIndex = 25
        '
        'Label73
        '
        Label73.AutoSize = True
        Label73.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Label73.Location = New System.Drawing.Point(37, 22)
        Label73.Name = "Label73"
        Label73.Size = New System.Drawing.Size(51, 15)
        Label73.TabIndex = 11
        Label73.Text = "Rivalsa:"
        '
        'Label78
        '
        Label78.AutoSize = True
        Label78.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label78.ForeColor = System.Drawing.SystemColors.ControlText
        Label78.Location = New System.Drawing.Point(3, 47)
        Label78.Name = "Label78"
        Label78.Size = New System.Drawing.Size(85, 15)
        Label78.TabIndex = 24
        Label78.Text = "Fattura Elettr.:"
        '
        'Label72
        '
        Label72.AutoSize = True
        Label72.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Label72.Location = New System.Drawing.Point(123, 22)
        Label72.Name = "Label72"
        Label72.Size = New System.Drawing.Size(18, 15)
        Label72.TabIndex = 14
        Label72.Text = "%"
        '
        'Label65
        '
        Label65.AutoSize = True
        Label65.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Label65.Location = New System.Drawing.Point(150, 22)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(73, 15)
        Label65.TabIndex = 19
        Label65.Text = "Codice riga:"
        '
        'GroupBox32
        '
        GroupBox32.Controls.Add(CodiceRigaContributoCassaPrevidenziale)
        GroupBox32.Controls.Add(PercentualeContributoCassaPrevidenziale)
        GroupBox32.Controls.Add(Label71)
        GroupBox32.Controls.Add(TipoCassaFatturaPA)
        GroupBox32.Controls.Add(Label74)
        GroupBox32.Controls.Add(Label75)
        GroupBox32.Controls.Add(Label66)
        GroupBox32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox32.ForeColor = System.Drawing.Color.DarkGray
        GroupBox32.Location = New System.Drawing.Point(8, 105)
        GroupBox32.Name = "GroupBox32"
        GroupBox32.Size = New System.Drawing.Size(556, 76)
        GroupBox32.TabIndex = 26
        GroupBox32.TabStop = False
        GroupBox32.Text = "Cassa previdenziale"
        '
        'CodiceRigaContributoCassaPrevidenziale
        '
        CodiceRigaContributoCassaPrevidenziale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        CodiceRigaContributoCassaPrevidenziale.BackColor = System.Drawing.Color.White
        CodiceRigaContributoCassaPrevidenziale.Enabled = False
        CodiceRigaContributoCassaPrevidenziale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CodiceRigaContributoCassaPrevidenziale.Location = New System.Drawing.Point(225, 19)
        CodiceRigaContributoCassaPrevidenziale.MaxLength = 10
        CodiceRigaContributoCassaPrevidenziale.Name = "CodiceRigaContributoCassaPrevidenziale"
        CodiceRigaContributoCassaPrevidenziale.Size = New System.Drawing.Size(322, 21)
        CodiceRigaContributoCassaPrevidenziale.TabIndex = 20
        '
        'PercentualeContributoCassaPrevidenziale
        '
        PercentualeContributoCassaPrevidenziale.BackColor = System.Drawing.Color.White
        PercentualeContributoCassaPrevidenziale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PercentualeContributoCassaPrevidenziale.Location = New System.Drawing.Point(90, 19)
        PercentualeContributoCassaPrevidenziale.MaxLength = 50
        PercentualeContributoCassaPrevidenziale.Name = "PercentualeContributoCassaPrevidenziale"
        PercentualeContributoCassaPrevidenziale.Size = New System.Drawing.Size(31, 21)
        PercentualeContributoCassaPrevidenziale.TabIndex = 15
        PercentualeContributoCassaPrevidenziale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label71
        '
        Label71.AutoSize = True
        Label71.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Label71.Location = New System.Drawing.Point(123, 22)
        Label71.Name = "Label71"
        Label71.Size = New System.Drawing.Size(18, 15)
        Label71.TabIndex = 16
        Label71.Text = "%"
        '
        'TipoCassaFatturaPA
        '
        TipoCassaFatturaPA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        TipoCassaFatturaPA.Cursor = System.Windows.Forms.Cursors.Hand
        TipoCassaFatturaPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        TipoCassaFatturaPA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipoCassaFatturaPA.FormattingEnabled = True
        TipoCassaFatturaPA.Items.AddRange(New Object() {"", "TC01 - Cassa nazionale previdenza e assistenza avvocati e procuratori legali", "TC02 - Cassa previdenza dottori commercialisti", "TC03 - Cassa previdenza e assistenza geometri", "TC04 - Cassa nazionale previdenza e assistenza ingegneri e architetti liberi profess" & _
                            "ionisti", "TC05 - Cassa nazionale del notariato", "TC06 - Cassa nazionale previdenza e assistenza ragionieri e periti commerciali", "TC07 - Ente nazionale assistenza agenti e rappresentanti di commercio (ENASARCO)", "TC08 - Ente nazionale previdenza e assistenza consulenti del lavoro (ENPACL)", "TC09 - Ente nazionale previdenza e assistenza medici (ENPAM)", "TC10 - Ente nazionale previdenz" & _
                            "a e assistenza farmacisti (ENPAF)", "TC11 - Ente nazionale previdenza e assistenza veterinari (ENPAV)", "TC12 - Ente nazionale previdenza e assistenza impiegati dell'agricoltura (ENPAIA)", "TC13 - Fondo previdenza impiegati imprese di spedizione e agenzie marittime", "TC14 - Istituto nazionale previdenza giornalisti italiani (INPGI)", "TC15 - Opera nazionale assistenz" & _
                            "a orfani sanitari italiani (ONAOSI)", "TC16 - Cassa autonoma assistenza integrativa giornalisti italiani (CASAGIT)", "TC17 - Ente previdenza periti industriali e periti industriali laureati (EPPI)", "TC18 - Ente previdenza e assistenza pluricategoriale (EPAP)", "TC19 - Ente nazionale previdenza e assistenza biologi (ENPAB)", "TC20 - Ente nazionale previdenza e assis" & _
                            "tenza professione infermieristica (ENPAPI)", "TC21 - Ente nazionale previdenza e assistenza psicologi (ENPAP)", "TC22 - INPS"})
        TipoCassaFatturaPA.Location = New System.Drawing.Point(90, 44)
        TipoCassaFatturaPA.Name = "TipoCassaFatturaPA"
        TipoCassaFatturaPA.Size = New System.Drawing.Size(457, 23)
        TipoCassaFatturaPA.TabIndex = 23
        '
        'Label74
        '
        Label74.AutoSize = True
        Label74.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Label74.Location = New System.Drawing.Point(18, 22)
        Label74.Name = "Label74"
        Label74.Size = New System.Drawing.Size(69, 15)
        Label74.TabIndex = 17
        Label74.Text = "Contributo:"
        '
        'Label75
        '
        Label75.AutoSize = True
        Label75.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Label75.Location = New System.Drawing.Point(3, 47)
        Label75.Name = "Label75"
        Label75.Size = New System.Drawing.Size(85, 15)
        Label75.TabIndex = 22
        Label75.Text = "Fattura Elettr.:"
        '
        'Label66
        '
        Label66.AutoSize = True
        Label66.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Label66.Location = New System.Drawing.Point(150, 22)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(73, 15)
        Label66.TabIndex = 21
        Label66.Text = "Codice riga:"
        '
        'GroupBox37
        '
        GroupBox37.Controls.Add(AbilitaMacro)
        GroupBox37.Controls.Add(GroupBoxMacro)
        GroupBox37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox37.ForeColor = System.Drawing.Color.DarkGray
        GroupBox37.Location = New System.Drawing.Point(8, 182)
        GroupBox37.Name = "GroupBox37"
        GroupBox37.Size = New System.Drawing.Size(556, 153)
        GroupBox37.TabIndex = 28
        GroupBox37.TabStop = False
        GroupBox37.Text = "Macro"
        '
        'AbilitaMacro
        '
        AbilitaMacro.AutoSize = True
        AbilitaMacro.Cursor = System.Windows.Forms.Cursors.Hand
        AbilitaMacro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AbilitaMacro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        AbilitaMacro.Location = New System.Drawing.Point(10, 18)
        AbilitaMacro.Name = "AbilitaMacro"
        AbilitaMacro.Size = New System.Drawing.Size(113, 19)
        AbilitaMacro.TabIndex = 19
        AbilitaMacro.TabStop = False
        AbilitaMacro.Text = "Abilita macro ..."
        AbilitaMacro.UseVisualStyleBackColor = True
        '
        'GroupBoxMacro
        '
        GroupBoxMacro.Controls.Add(ApplicaRitenutaATutteLeRigheMacro)
        GroupBoxMacro.Controls.Add(AbilitaRitenutaMacroINPS)
        GroupBoxMacro.Controls.Add(AbilitaRitenutaCassaMacro)
        GroupBoxMacro.Controls.Add(InserisciINPSMacro)
        GroupBoxMacro.Controls.Add(InserisciCassaMacro)
        GroupBoxMacro.Enabled = False
        GroupBoxMacro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBoxMacro.ForeColor = System.Drawing.Color.DarkGray
        GroupBoxMacro.Location = New System.Drawing.Point(9, 32)
        GroupBoxMacro.Name = "GroupBoxMacro"
        GroupBoxMacro.Size = New System.Drawing.Size(538, 112)
        GroupBoxMacro.TabIndex = 29
        GroupBoxMacro.TabStop = False
        '
        'ApplicaRitenutaATutteLeRigheMacro
        '
        ApplicaRitenutaATutteLeRigheMacro.AutoSize = True
        ApplicaRitenutaATutteLeRigheMacro.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        ApplicaRitenutaATutteLeRigheMacro.Checked = True
        ApplicaRitenutaATutteLeRigheMacro.CheckState = System.Windows.Forms.CheckState.Checked
        ApplicaRitenutaATutteLeRigheMacro.Cursor = System.Windows.Forms.Cursors.Hand
        ApplicaRitenutaATutteLeRigheMacro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ApplicaRitenutaATutteLeRigheMacro.ForeColor = System.Drawing.Color.Black
        ApplicaRitenutaATutteLeRigheMacro.Location = New System.Drawing.Point(125, 70)
        ApplicaRitenutaATutteLeRigheMacro.Name = "ApplicaRitenutaATutteLeRigheMacro"
        ApplicaRitenutaATutteLeRigheMacro.Size = New System.Drawing.Size(365, 19)
        ApplicaRitenutaATutteLeRigheMacro.TabIndex = 22
        ApplicaRitenutaATutteLeRigheMacro.Text = "Applica ritenuta a tutte le righe non calcolate del documento"
        ApplicaRitenutaATutteLeRigheMacro.UseVisualStyleBackColor = True
        '
        'AbilitaRitenutaMacroINPS
        '
        AbilitaRitenutaMacroINPS.AutoSize = True
        AbilitaRitenutaMacroINPS.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        AbilitaRitenutaMacroINPS.Cursor = System.Windows.Forms.Cursors.Hand
        AbilitaRitenutaMacroINPS.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AbilitaRitenutaMacroINPS.ForeColor = System.Drawing.Color.Black
        AbilitaRitenutaMacroINPS.Location = New System.Drawing.Point(380, 43)
        AbilitaRitenutaMacroINPS.Name = "AbilitaRitenutaMacroINPS"
        AbilitaRitenutaMacroINPS.Size = New System.Drawing.Size(110, 19)
        AbilitaRitenutaMacroINPS.TabIndex = 21
        AbilitaRitenutaMacroINPS.Text = "Applica ritenuta"
        AbilitaRitenutaMacroINPS.UseVisualStyleBackColor = True
        '
        'AbilitaRitenutaCassaMacro
        '
        AbilitaRitenutaCassaMacro.AutoSize = True
        AbilitaRitenutaCassaMacro.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        AbilitaRitenutaCassaMacro.Cursor = System.Windows.Forms.Cursors.Hand
        AbilitaRitenutaCassaMacro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AbilitaRitenutaCassaMacro.ForeColor = System.Drawing.Color.Black
        AbilitaRitenutaCassaMacro.Location = New System.Drawing.Point(143, 45)
        AbilitaRitenutaCassaMacro.Name = "AbilitaRitenutaCassaMacro"
        AbilitaRitenutaCassaMacro.Size = New System.Drawing.Size(110, 19)
        AbilitaRitenutaCassaMacro.TabIndex = 20
        AbilitaRitenutaCassaMacro.Text = "Applica ritenuta"
        AbilitaRitenutaCassaMacro.UseVisualStyleBackColor = True
        '
        'InserisciINPSMacro
        '
        InserisciINPSMacro.AutoSize = True
        InserisciINPSMacro.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        InserisciINPSMacro.Cursor = System.Windows.Forms.Cursors.Hand
        InserisciINPSMacro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InserisciINPSMacro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        InserisciINPSMacro.Location = New System.Drawing.Point(358, 24)
        InserisciINPSMacro.Name = "InserisciINPSMacro"
        InserisciINPSMacro.Size = New System.Drawing.Size(132, 19)
        InserisciINPSMacro.TabIndex = 19
        InserisciINPSMacro.Text = "Ins. ""Rivalsa INPS"""
        InserisciINPSMacro.UseVisualStyleBackColor = True
        '
        'InserisciCassaMacro
        '
        InserisciCassaMacro.AutoSize = True
        InserisciCassaMacro.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        InserisciCassaMacro.Checked = True
        InserisciCassaMacro.CheckState = System.Windows.Forms.CheckState.Checked
        InserisciCassaMacro.Cursor = System.Windows.Forms.Cursors.Hand
        InserisciCassaMacro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InserisciCassaMacro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        InserisciCassaMacro.Location = New System.Drawing.Point(15, 26)
        InserisciCassaMacro.Name = "InserisciCassaMacro"
        InserisciCassaMacro.Size = New System.Drawing.Size(238, 19)
        InserisciCassaMacro.TabIndex = 18
        InserisciCassaMacro.Text = "Ins. ""Contributo Cassa Previdenziale"""
        InserisciCassaMacro.UseVisualStyleBackColor = True
        '
        'GroupBoxEnasarco
        '
        GroupBoxEnasarco.Controls.Add(Button2)
        GroupBoxEnasarco.Controls.Add(IndiceEnasarco)
        GroupBoxEnasarco.Controls.Add(ResetCampiEnasarco)
        GroupBoxEnasarco.Controls.Add(InserisciEnasarco)
        GroupBoxEnasarco.Controls.Add(GrigliaEnasarco)
        GroupBoxEnasarco.Controls.Add(AnnoEnasarco)
        GroupBoxEnasarco.Controls.Add(MassimaleEnasarco)
        GroupBoxEnasarco.Controls.Add(PercentualeCalcoloEnasarcoProposto)
        GroupBoxEnasarco.Controls.Add(EnasarcoProposto)
        GroupBoxEnasarco.Controls.Add(Label95)
        GroupBoxEnasarco.Controls.Add(Label84)
        GroupBoxEnasarco.Enabled = False
        GroupBoxEnasarco.ForeColor = System.Drawing.Color.Maroon
        GroupBoxEnasarco.Location = New System.Drawing.Point(583, 161)
        GroupBoxEnasarco.Name = "GroupBoxEnasarco"
        GroupBoxEnasarco.Size = New System.Drawing.Size(381, 344)
        GroupBoxEnasarco.TabIndex = 21
        GroupBoxEnasarco.TabStop = False
        '
        'Button2
        '
        Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Button2.Location = New System.Drawing.Point(82, 112)
        Button2.Name = "Button2"
        Button2.Size = New System.Drawing.Size(33, 27)
        Button2.TabIndex = 242
        Button2.UseVisualStyleBackColor = True
        Button2.Visible = False
        '
        'IndiceEnasarco
        '
        IndiceEnasarco.BackColor = System.Drawing.Color.Red
        IndiceEnasarco.Location = New System.Drawing.Point(161, 73)
        IndiceEnasarco.Name = "IndiceEnasarco"
        IndiceEnasarco.Size = New System.Drawing.Size(44, 21)
        IndiceEnasarco.TabIndex = 241
        IndiceEnasarco.Visible = False
        '
        'ResetCampiEnasarco
        '
        ResetCampiEnasarco.Cursor = System.Windows.Forms.Cursors.Hand
        ResetCampiEnasarco.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ResetCampiEnasarco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ResetCampiEnasarco.Image = CType(resources.GetObject("ResetCampiEnasarco.Image"), System.Drawing.Image)
        ResetCampiEnasarco.Location = New System.Drawing.Point(353, 27)
        ResetCampiEnasarco.Name = "ResetCampiEnasarco"
        ResetCampiEnasarco.Size = New System.Drawing.Size(25, 23)
        ResetCampiEnasarco.TabIndex = 240
        ResetCampiEnasarco.TabStop = False
        ResetCampiEnasarco.TextAlign = System.Drawing.ContentAlignment.TopCenter
        ResetCampiEnasarco.UseVisualStyleBackColor = True
        '
        'InserisciEnasarco
        '
        InserisciEnasarco.Cursor = System.Windows.Forms.Cursors.Hand
        InserisciEnasarco.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        InserisciEnasarco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        InserisciEnasarco.Location = New System.Drawing.Point(323, 27)
        InserisciEnasarco.Name = "InserisciEnasarco"
        InserisciEnasarco.Size = New System.Drawing.Size(31, 23)
        InserisciEnasarco.TabIndex = 239
        InserisciEnasarco.TabStop = False
        InserisciEnasarco.Text = "»"
        InserisciEnasarco.TextAlign = System.Drawing.ContentAlignment.TopCenter
        InserisciEnasarco.UseVisualStyleBackColor = True
        '
        'GrigliaEnasarco
        '
        GrigliaEnasarco.AllowUserToAddRows = False
        GrigliaEnasarco.AllowUserToDeleteRows = False
        GrigliaEnasarco.AllowUserToResizeRows = False
        GrigliaEnasarco.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GrigliaEnasarco.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        GrigliaEnasarco.BorderStyle = System.Windows.Forms.BorderStyle.None
        GrigliaEnasarco.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        GrigliaEnasarco.DefaultCellStyle = DataGridViewCellStyle13
        GrigliaEnasarco.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        GrigliaEnasarco.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        GrigliaEnasarco.Location = New System.Drawing.Point(4, 51)
        GrigliaEnasarco.Name = "GrigliaEnasarco"
        GrigliaEnasarco.RowHeadersVisible = False
        GrigliaEnasarco.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        GrigliaEnasarco.Size = New System.Drawing.Size(373, 263)
        GrigliaEnasarco.TabIndex = 237
        GrigliaEnasarco.TabStop = False
        GrigliaEnasarco.Visible = False
        '
        'AnnoEnasarco
        '
        AnnoEnasarco.BackColor = System.Drawing.SystemColors.Info
        AnnoEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        AnnoEnasarco.Location = New System.Drawing.Point(4, 28)
        AnnoEnasarco.MaxLength = 10
        AnnoEnasarco.Name = "AnnoEnasarco"
        AnnoEnasarco.Size = New System.Drawing.Size(57, 21)
        AnnoEnasarco.TabIndex = 236
        '
        'MassimaleEnasarco
        '
        MassimaleEnasarco.BackColor = System.Drawing.SystemColors.Info
        MassimaleEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MassimaleEnasarco.Location = New System.Drawing.Point(204, 28)
        MassimaleEnasarco.MaxLength = 10
        MassimaleEnasarco.Name = "MassimaleEnasarco"
        MassimaleEnasarco.Size = New System.Drawing.Size(119, 21)
        MassimaleEnasarco.TabIndex = 19
        MassimaleEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PercentualeCalcoloEnasarcoProposto
        '
        PercentualeCalcoloEnasarcoProposto.BackColor = System.Drawing.Color.White
        PercentualeCalcoloEnasarcoProposto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PercentualeCalcoloEnasarcoProposto.Location = New System.Drawing.Point(115, 28)
        PercentualeCalcoloEnasarcoProposto.MaxLength = 50
        PercentualeCalcoloEnasarcoProposto.Name = "PercentualeCalcoloEnasarcoProposto"
        PercentualeCalcoloEnasarcoProposto.Size = New System.Drawing.Size(88, 21)
        PercentualeCalcoloEnasarcoProposto.TabIndex = 15
        PercentualeCalcoloEnasarcoProposto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EnasarcoProposto
        '
        EnasarcoProposto.BackColor = System.Drawing.Color.White
        EnasarcoProposto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        EnasarcoProposto.Location = New System.Drawing.Point(62, 28)
        EnasarcoProposto.MaxLength = 50
        EnasarcoProposto.Name = "EnasarcoProposto"
        EnasarcoProposto.Size = New System.Drawing.Size(52, 21)
        EnasarcoProposto.TabIndex = 10
        EnasarcoProposto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label95
        '
        Label95.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label95.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Label95.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label95.ForeColor = System.Drawing.Color.Gray
        Label95.Location = New System.Drawing.Point(2, 9)
        Label95.Name = "Label95"
        Label95.Size = New System.Drawing.Size(377, 16)
        Label95.TabIndex = 235
        Label95.Text = "Enasarco"
        '
        'Label84
        '
        Label84.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label84.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Label84.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label84.ForeColor = System.Drawing.Color.Gray
        Label84.Location = New System.Drawing.Point(3, 317)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(375, 23)
        Label84.TabIndex = 238
        '
        'TabPage3
        '
        TabPage3.Controls.Add(GroupBox27)
        TabPage3.Controls.Add(GroupBox26)
        TabPage3.Controls.Add(GroupBox40)
        TabPage3.Controls.Add(GroupBoxImpegnato)
        TabPage3.Location = New System.Drawing.Point(4, 24)
        TabPage3.Name = "TabPage3"
        TabPage3.Padding = New System.Windows.Forms.Padding(3)
        TabPage3.Size = New System.Drawing.Size(970, 568)
        TabPage3.TabIndex = 1
        TabPage3.Text = "Articoli"
        TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        GroupBox27.Controls.Add(Label61)
        GroupBox27.Controls.Add(Label60)
        GroupBox27.Controls.Add(Label59)
        GroupBox27.Controls.Add(Label58)
        GroupBox27.Controls.Add(Label57)
        GroupBox27.Controls.Add(Panel5)
        GroupBox27.Controls.Add(Panel7)
        GroupBox27.Controls.Add(Panel8)
        GroupBox27.Controls.Add(Panel9)
        GroupBox27.Controls.Add(Panel10)
        GroupBox27.Controls.Add(Panel11)
        GroupBox27.Controls.Add(Label50)
        GroupBox27.Controls.Add(Label49)
        GroupBox27.Controls.Add(Label48)
        GroupBox27.Controls.Add(Label47)
        GroupBox27.Controls.Add(Label46)
        GroupBox27.Controls.Add(Label45)
        GroupBox27.ForeColor = System.Drawing.SystemColors.ControlText
        GroupBox27.Location = New System.Drawing.Point(3, -1)
        GroupBox27.Name = "GroupBox27"
        GroupBox27.Size = New System.Drawing.Size(445, 172)
        GroupBox27.TabIndex = 14
        GroupBox27.TabStop = False
        '
        'Label61
        '
        Label61.AutoSize = True
        Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label61.Location = New System.Drawing.Point(35, 141)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(13, 15)
        Label61.TabIndex = 86
        Label61.Text = """"
        '
        'Label60
        '
        Label60.AutoSize = True
        Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label60.Location = New System.Drawing.Point(35, 117)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(13, 15)
        Label60.TabIndex = 85
        Label60.Text = """"
        '
        'Label59
        '
        Label59.AutoSize = True
        Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label59.Location = New System.Drawing.Point(35, 93)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(13, 15)
        Label59.TabIndex = 84
        Label59.Text = """"
        '
        'Label58
        '
        Label58.AutoSize = True
        Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label58.Location = New System.Drawing.Point(35, 69)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(13, 15)
        Label58.TabIndex = 83
        Label58.Text = """"
        '
        'Label57
        '
        Label57.AutoSize = True
        Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label57.Location = New System.Drawing.Point(35, 43)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(13, 15)
        Label57.TabIndex = 82
        Label57.Text = """"
        '
        'Panel5
        '
        Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Panel5.Controls.Add(Label51)
        Panel5.Controls.Add(ImmagineImponibileAcquisto)
        Panel5.Controls.Add(ImmagineIvatoAcquisto)
        Panel5.Controls.Add(PredefinitoAcquisto)
        Panel5.Controls.Add(PredefinitoAcquistoIvato)
        Panel5.Location = New System.Drawing.Point(132, 16)
        Panel5.Name = "Panel5"
        Panel5.Size = New System.Drawing.Size(307, 21)
        Panel5.TabIndex = 76
        '
        'Label51
        '
        Label51.AutoSize = True
        Label51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Label51.Location = New System.Drawing.Point(145, 2)
        Label51.Name = "Label51"
        Label51.Size = New System.Drawing.Size(10, 15)
        Label51.TabIndex = 62
        Label51.Text = "/"
        '
        'ImmagineImponibileAcquisto
        '
        ImmagineImponibileAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        ImmagineImponibileAcquisto.ErrorImage = CType(resources.GetObject("ImmagineImponibileAcquisto.ErrorImage"), System.Drawing.Image)
        ImmagineImponibileAcquisto.Image = CType(resources.GetObject("ImmagineImponibileAcquisto.Image"), System.Drawing.Image)
        ImmagineImponibileAcquisto.InitialImage = CType(resources.GetObject("ImmagineImponibileAcquisto.InitialImage"), System.Drawing.Image)
        ImmagineImponibileAcquisto.Location = New System.Drawing.Point(90, 2)
        ImmagineImponibileAcquisto.Name = "ImmagineImponibileAcquisto"
        ImmagineImponibileAcquisto.Size = New System.Drawing.Size(16, 16)
        ImmagineImponibileAcquisto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        ImmagineImponibileAcquisto.TabIndex = 60
        ImmagineImponibileAcquisto.TabStop = False
        '
        'ImmagineIvatoAcquisto
        '
        ImmagineIvatoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        ImmagineIvatoAcquisto.ErrorImage = CType(resources.GetObject("ImmagineIvatoAcquisto.ErrorImage"), System.Drawing.Image)
        ImmagineIvatoAcquisto.Image = CType(resources.GetObject("ImmagineIvatoAcquisto.Image"), System.Drawing.Image)
        ImmagineIvatoAcquisto.InitialImage = CType(resources.GetObject("ImmagineIvatoAcquisto.InitialImage"), System.Drawing.Image)
        ImmagineIvatoAcquisto.Location = New System.Drawing.Point(277, 2)
        ImmagineIvatoAcquisto.Name = "ImmagineIvatoAcquisto"
        ImmagineIvatoAcquisto.Size = New System.Drawing.Size(16, 16)
        ImmagineIvatoAcquisto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        ImmagineIvatoAcquisto.TabIndex = 61
        ImmagineIvatoAcquisto.TabStop = False
        '
        'PredefinitoAcquisto
        '
        PredefinitoAcquisto.AutoSize = True
        PredefinitoAcquisto.BackColor = System.Drawing.Color.Transparent
        PredefinitoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        PredefinitoAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PredefinitoAcquisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        PredefinitoAcquisto.Location = New System.Drawing.Point(6, 1)
        PredefinitoAcquisto.Name = "PredefinitoAcquisto"
        PredefinitoAcquisto.Size = New System.Drawing.Size(83, 19)
        PredefinitoAcquisto.TabIndex = 58
        PredefinitoAcquisto.Text = "Imponibile"
        PredefinitoAcquisto.UseVisualStyleBackColor = False
        '
        'PredefinitoAcquistoIvato
        '
        PredefinitoAcquistoIvato.AutoSize = True
        PredefinitoAcquistoIvato.BackColor = System.Drawing.Color.Transparent
        PredefinitoAcquistoIvato.Cursor = System.Windows.Forms.Cursors.Hand
        PredefinitoAcquistoIvato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        PredefinitoAcquistoIvato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        PredefinitoAcquistoIvato.Location = New System.Drawing.Point(187, 1)
        PredefinitoAcquistoIvato.Name = "PredefinitoAcquistoIvato"
    End Sub

End Class
