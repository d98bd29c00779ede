Partial Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configurazioni))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'GroupBox43
        '
        Me.GroupBox43.Size = New System.Drawing.Size(207, 48)
        Me.GroupBox43.TabIndex = 29
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "Metodo di compressione file"
        '
        'MetodoDiCompressioneFile
        '
        Me.MetodoDiCompressioneFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetodoDiCompressioneFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MetodoDiCompressioneFile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MetodoDiCompressioneFile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetodoDiCompressioneFile.FormattingEnabled = True
        Me.MetodoDiCompressioneFile.Items.AddRange(New Object() {"Zip - Windows", "Zip - DLL"})
        Me.MetodoDiCompressioneFile.Location = New System.Drawing.Point(6, 17)
        Me.MetodoDiCompressioneFile.Name = "MetodoDiCompressioneFile"
        Me.MetodoDiCompressioneFile.Size = New System.Drawing.Size(195, 23)
        Me.MetodoDiCompressioneFile.TabIndex = 30
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.PasswordComando)
        Me.GroupBox42.Controls.Add(Me.EseguiComando)
        Me.GroupBox42.Controls.Add(Me.ComandoDaEseguire)
        Me.GroupBox42.Controls.Add(Me.Label94)
        Me.GroupBox42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox42.ForeColor = System.Drawing.Color.DarkGray
        Me.GroupBox42.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(748, 48)
        Me.GroupBox42.TabIndex = 28
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "Righe di comando da eseguire"
        '
        'PasswordComando
        '
        Me.PasswordComando.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PasswordComando.BackColor = System.Drawing.Color.White
        Me.PasswordComando.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordComando.Location = New System.Drawing.Point(540, 19)
        Me.PasswordComando.MaxLength = 50
        Me.PasswordComando.Name = "PasswordComando"
        Me.PasswordComando.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordComando.Size = New System.Drawing.Size(145, 21)
        Me.PasswordComando.TabIndex = 29
        Me.PasswordComando.TabStop = False
        '
        'EseguiComando
        '
        Me.EseguiComando.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EseguiComando.Cursor = System.Windows.Forms.Cursors.Hand
        Me.EseguiComando.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EseguiComando.ForeColor = System.Drawing.Color.DimGray
        Me.EseguiComando.Location = New System.Drawing.Point(686, 18)
        Me.EseguiComando.Name = "EseguiComando"
        Me.EseguiComando.Size = New System.Drawing.Size(56, 23)
        Me.EseguiComando.TabIndex = 22
        Me.EseguiComando.TabStop = False
        Me.EseguiComando.Text = "Esegui"
        Me.EseguiComando.UseVisualStyleBackColor = True
        '
        'ComandoDaEseguire
        '
        Me.ComandoDaEseguire.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComandoDaEseguire.BackColor = System.Drawing.Color.White
        Me.ComandoDaEseguire.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComandoDaEseguire.Location = New System.Drawing.Point(70, 19)
        Me.ComandoDaEseguire.MaxLength = 50
        Me.ComandoDaEseguire.Name = "ComandoDaEseguire"
        Me.ComandoDaEseguire.Size = New System.Drawing.Size(468, 21)
        Me.ComandoDaEseguire.TabIndex = 20
        Me.ComandoDaEseguire.TabStop = False
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label94.Location = New System.Drawing.Point(5, 22)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(65, 15)
        Me.Label94.TabIndex = 21
        Me.Label94.Text = "Comando:"
        '
        'TabPageGestioneAssistenza
        '
        Me.TabPageGestioneAssistenza.Controls.Add(Me.GroupBox50)
        Me.TabPageGestioneAssistenza.Controls.Add(Me.GroupBox46)
        Me.TabPageGestioneAssistenza.Location = New System.Drawing.Point(4, 24)
        Me.TabPageGestioneAssistenza.Name = "TabPageGestioneAssistenza"
        Me.TabPageGestioneAssistenza.Size = New System.Drawing.Size(970, 568)
        Me.TabPageGestioneAssistenza.TabIndex = 4
        Me.TabPageGestioneAssistenza.Text = "Gestione Assistenza"
        Me.TabPageGestioneAssistenza.UseVisualStyleBackColor = True
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.Label105)
        Me.GroupBox50.Controls.Add(Me.EmailAziendaleRicevuteInterventi)
        Me.GroupBox50.Controls.Add(Me.Label104)
        Me.GroupBox50.Controls.Add(Me.ClausoleInterventi)
        Me.GroupBox50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox50.Location = New System.Drawing.Point(3, 239)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(961, 324)
        Me.GroupBox50.TabIndex = 13
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "Interventi Esterni   (INT)"
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label105.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.Color.Gray
        Me.Label105.Location = New System.Drawing.Point(6, 165)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(949, 15)
        Me.Label105.TabIndex = 237
        Me.Label105.Text = "Email Aziendale per copia ricevuta"
        '
        'EmailAziendaleRicevuteInterventi
        '
        Me.EmailAziendaleRicevuteInterventi.Location = New System.Drawing.Point(7, 182)
        Me.EmailAziendaleRicevuteInterventi.MaxLength = 100
        Me.EmailAziendaleRicevuteInterventi.Name = "EmailAziendaleRicevuteInterventi"
        Me.EmailAziendaleRicevuteInterventi.Size = New System.Drawing.Size(948, 21)
        Me.EmailAziendaleRicevuteInterventi.TabIndex = 236
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label104.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.Color.Gray
        Me.Label104.Location = New System.Drawing.Point(6, 17)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(949, 15)
        Me.Label104.TabIndex = 235
        Me.Label104.Text = "Clausole"
        '
        'ClausoleInterventi
        '
        Me.ClausoleInterventi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClausoleInterventi.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClausoleInterventi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClausoleInterventi.Location = New System.Drawing.Point(6, 34)
        Me.ClausoleInterventi.Multiline = True
        Me.ClausoleInterventi.Name = "ClausoleInterventi"
        Me.ClausoleInterventi.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ClausoleInterventi.Size = New System.Drawing.Size(949, 127)
        Me.ClausoleInterventi.TabIndex = 0
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.Label99)
        Me.GroupBox46.Controls.Add(Me.ClausoleRiparazioni)
        Me.GroupBox46.Controls.Add(Me.GroupBoxComunicazioni)
        Me.GroupBox46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox46.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(961, 233)
        Me.GroupBox46.TabIndex = 12
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Text = "Riparazioni   (RIP)"
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label99.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.Gray
        Me.Label99.Location = New System.Drawing.Point(6, 17)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(949, 15)
        Me.Label99.TabIndex = 235
        Me.Label99.Text = "Clausole Accettazione"
        '
        'ClausoleRiparazioni
        '
        Me.ClausoleRiparazioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClausoleRiparazioni.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClausoleRiparazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClausoleRiparazioni.Location = New System.Drawing.Point(6, 34)
        Me.ClausoleRiparazioni.Multiline = True
        Me.ClausoleRiparazioni.Name = "ClausoleRiparazioni"
        Me.ClausoleRiparazioni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ClausoleRiparazioni.Size = New System.Drawing.Size(949, 127)
        Me.ClausoleRiparazioni.TabIndex = 0
        '
        'GroupBoxComunicazioni
        '
        Me.GroupBoxComunicazioni.Controls.Add(Me.Label100)
        Me.GroupBoxComunicazioni.Controls.Add(Me.InviaMailAClienteRiparazioni)
        Me.GroupBoxComunicazioni.Controls.Add(Me.PubblicaStatoRiparazione)
        Me.GroupBoxComunicazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxComunicazioni.Location = New System.Drawing.Point(6, 158)
        Me.GroupBoxComunicazioni.Name = "GroupBoxComunicazioni"
        Me.GroupBoxComunicazioni.Size = New System.Drawing.Size(949, 69)
        Me.GroupBoxComunicazioni.TabIndex = 382
        Me.GroupBoxComunicazioni.TabStop = False
        '
        'Label100
        '
        Me.Label100.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label100.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label100.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.Black
        Me.Label100.Location = New System.Drawing.Point(3, 10)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(943, 16)
        Me.Label100.TabIndex = 333
        Me.Label100.Text = "Comunicazioni"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InviaMailAClienteRiparazioni
        '
        Me.InviaMailAClienteRiparazioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.InviaMailAClienteRiparazioni.AutoSize = True
        Me.InviaMailAClienteRiparazioni.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InviaMailAClienteRiparazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InviaMailAClienteRiparazioni.ForeColor = System.Drawing.Color.Gray
        Me.InviaMailAClienteRiparazioni.Location = New System.Drawing.Point(5, 29)
        Me.InviaMailAClienteRiparazioni.Name = "InviaMailAClienteRiparazioni"
        Me.InviaMailAClienteRiparazioni.Size = New System.Drawing.Size(130, 19)
        Me.InviaMailAClienteRiparazioni.TabIndex = 3
        Me.InviaMailAClienteRiparazioni.TabStop = False
        Me.InviaMailAClienteRiparazioni.Text = "Invia mail a cliente"
        Me.InviaMailAClienteRiparazioni.UseVisualStyleBackColor = True
        '
        'PubblicaStatoRiparazione
        '
        Me.PubblicaStatoRiparazione.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PubblicaStatoRiparazione.AutoSize = True
        Me.PubblicaStatoRiparazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PubblicaStatoRiparazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PubblicaStatoRiparazione.ForeColor = System.Drawing.Color.Gray
        Me.PubblicaStatoRiparazione.Location = New System.Drawing.Point(5, 48)
        Me.PubblicaStatoRiparazione.Name = "PubblicaStatoRiparazione"
        Me.PubblicaStatoRiparazione.Size = New System.Drawing.Size(221, 19)
        Me.PubblicaStatoRiparazione.TabIndex = 2
        Me.PubblicaStatoRiparazione.TabStop = False
        Me.PubblicaStatoRiparazione.Text = "Pubblica Stato Riparazione OnLine"
        Me.PubblicaStatoRiparazione.UseVisualStyleBackColor = True
        '
        'TabUtenti
        '
        Me.TabUtenti.Controls.Add(Me.GroupBox24)
        Me.TabUtenti.Controls.Add(Me.GroupBox4)
        Me.TabUtenti.Controls.Add(Me.GroupBox6)
        Me.TabUtenti.Controls.Add(Me.GroupBox5)
        Me.TabUtenti.Location = New System.Drawing.Point(4, 24)
        Me.TabUtenti.Name = "TabUtenti"
        Me.TabUtenti.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUtenti.Size = New System.Drawing.Size(984, 605)
        Me.TabUtenti.TabIndex = 2
        Me.TabUtenti.Text = "Utenti"
        Me.TabUtenti.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label26)
        Me.GroupBox24.Controls.Add(Me.SuggerimentoRecuperoPassword)
        Me.GroupBox24.Controls.Add(Me.InformazioniRecuperoPassword)
        Me.GroupBox24.Controls.Add(Me.Label25)
        Me.GroupBox24.Controls.Add(Me.RispostaRecuperoPassword)
        Me.GroupBox24.Controls.Add(Me.Label15)
        Me.GroupBox24.Controls.Add(Me.DomandaRecuperoPassword)
        Me.GroupBox24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox24.Location = New System.Drawing.Point(627, 1)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(351, 111)
        Me.GroupBox24.TabIndex = 29
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "       Recupero password Amministratore"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(0, 81)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 15)
        Me.Label26.TabIndex = 29
        Me.Label26.Text = "Suggerimento:"
        '
        'SuggerimentoRecuperoPassword
        '
        Me.SuggerimentoRecuperoPassword.BackColor = System.Drawing.Color.White
        Me.SuggerimentoRecuperoPassword.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuggerimentoRecuperoPassword.Location = New System.Drawing.Point(89, 78)
        Me.SuggerimentoRecuperoPassword.MaxLength = 50
        Me.SuggerimentoRecuperoPassword.Name = "SuggerimentoRecuperoPassword"
        Me.SuggerimentoRecuperoPassword.Size = New System.Drawing.Size(251, 21)
        Me.SuggerimentoRecuperoPassword.TabIndex = 28
        '
        'InformazioniRecuperoPassword
        '
        Me.InformazioniRecuperoPassword.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InformazioniRecuperoPassword.Image = CType(resources.GetObject("InformazioniRecuperoPassword.Image"), System.Drawing.Image)
        Me.InformazioniRecuperoPassword.Location = New System.Drawing.Point(7, -1)
        Me.InformazioniRecuperoPassword.Name = "InformazioniRecuperoPassword"
        Me.InformazioniRecuperoPassword.Size = New System.Drawing.Size(18, 18)
        Me.InformazioniRecuperoPassword.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InformazioniRecuperoPassword.TabIndex = 27
        Me.InformazioniRecuperoPassword.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(30, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(58, 15)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "Risposta:"
        '
        'RispostaRecuperoPassword
        '
        Me.RispostaRecuperoPassword.BackColor = System.Drawing.Color.White
        Me.RispostaRecuperoPassword.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RispostaRecuperoPassword.Location = New System.Drawing.Point(89, 49)
        Me.RispostaRecuperoPassword.MaxLength = 50
        Me.RispostaRecuperoPassword.Name = "RispostaRecuperoPassword"
        Me.RispostaRecuperoPassword.Size = New System.Drawing.Size(251, 21)
        Me.RispostaRecuperoPassword.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(23, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 15)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Domanda:"
        '
        'DomandaRecuperoPassword
        '
        Me.DomandaRecuperoPassword.BackColor = System.Drawing.Color.White
        Me.DomandaRecuperoPassword.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DomandaRecuperoPassword.Location = New System.Drawing.Point(89, 21)
        Me.DomandaRecuperoPassword.MaxLength = 50
        Me.DomandaRecuperoPassword.Name = "DomandaRecuperoPassword"
        Me.DomandaRecuperoPassword.Size = New System.Drawing.Size(251, 21)
        Me.DomandaRecuperoPassword.TabIndex = 10
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label82)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.GroupBox8)
        Me.GroupBox4.Controls.Add(Me.PercorsoImmagineAmministratore)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.ConfermaPasswordProgramma)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.PasswordProgramma)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.NomeUtenteAmministratore)
        Me.GroupBox4.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox4.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(615, 111)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        '
        'Label82
        '
        Me.Label82.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label82.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label82.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.Color.Gray
        Me.Label82.Location = New System.Drawing.Point(2, 9)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(611, 16)
        Me.Label82.TabIndex = 149
        Me.Label82.Text = "UTENTE AMMINISTRATORE"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(358, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(107, 15)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "(non modificabile)"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ImmagineAmministratore)
        Me.GroupBox8.Controls.Add(Me.ShapeContainer3)
        Me.GroupBox8.Location = New System.Drawing.Point(529, 20)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(78, 83)
        Me.GroupBox8.TabIndex = 19
        Me.GroupBox8.TabStop = False
        '
        'ImmagineAmministratore
        '
        Me.ImmagineAmministratore.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ImmagineAmministratore.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImmagineAmministratore.ErrorImage = Nothing
        Me.ImmagineAmministratore.Image = CType(resources.GetObject("ImmagineAmministratore.Image"), System.Drawing.Image)
        Me.ImmagineAmministratore.InitialImage = Nothing
        Me.ImmagineAmministratore.Location = New System.Drawing.Point(6, 13)
        Me.ImmagineAmministratore.Name = "ImmagineAmministratore"
        Me.ImmagineAmministratore.Size = New System.Drawing.Size(64, 64)
        Me.ImmagineAmministratore.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ImmagineAmministratore.TabIndex = 12
        Me.ImmagineAmministratore.TabStop = False
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 17)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape3})
        Me.ShapeContainer3.Size = New System.Drawing.Size(72, 63)
        Me.ShapeContainer3.TabIndex = 13
        Me.ShapeContainer3.TabStop = False
        '
        'RectangleShape3
        '
        Me.RectangleShape3.BackColor = System.Drawing.Color.DarkGray
        Me.RectangleShape3.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.RectangleShape3.Location = New System.Drawing.Point(6, -2)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(64, 64)
        '
        'PercorsoImmagineAmministratore
        '
        Me.PercorsoImmagineAmministratore.Location = New System.Drawing.Point(10, 31)
        Me.PercorsoImmagineAmministratore.Name = "PercorsoImmagineAmministratore"
        Me.PercorsoImmagineAmministratore.Size = New System.Drawing.Size(70, 21)
        Me.PercorsoImmagineAmministratore.TabIndex = 14
        Me.PercorsoImmagineAmministratore.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(5, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(127, 15)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Conferma Password:"
        '
        'ConfermaPasswordProgramma
        '
        Me.ConfermaPasswordProgramma.BackColor = System.Drawing.Color.White
        Me.ConfermaPasswordProgramma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfermaPasswordProgramma.Location = New System.Drawing.Point(136, 82)
        Me.ConfermaPasswordProgramma.MaxLength = 50
        Me.ConfermaPasswordProgramma.Name = "ConfermaPasswordProgramma"
        Me.ConfermaPasswordProgramma.Size = New System.Drawing.Size(374, 21)
        Me.ConfermaPasswordProgramma.TabIndex = 2
        Me.ConfermaPasswordProgramma.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(64, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 15)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Password:"
        '
        'PasswordProgramma
        '
        Me.PasswordProgramma.BackColor = System.Drawing.Color.White
        Me.PasswordProgramma.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordProgramma.Location = New System.Drawing.Point(136, 55)
        Me.PasswordProgramma.MaxLength = 50
        Me.PasswordProgramma.Name = "PasswordProgramma"
        Me.PasswordProgramma.Size = New System.Drawing.Size(374, 21)
        Me.PasswordProgramma.TabIndex = 1
        Me.PasswordProgramma.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(89, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Nome:"
        '
        'NomeUtenteAmministratore
        '
        Me.NomeUtenteAmministratore.Enabled = False
        Me.NomeUtenteAmministratore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeUtenteAmministratore.ForeColor = System.Drawing.Color.Black
        Me.NomeUtenteAmministratore.Location = New System.Drawing.Point(136, 28)
        Me.NomeUtenteAmministratore.MaxLength = 250
        Me.NomeUtenteAmministratore.Name = "NomeUtenteAmministratore"
        Me.NomeUtenteAmministratore.ReadOnly = True
        Me.NomeUtenteAmministratore.Size = New System.Drawing.Size(216, 21)
        Me.NomeUtenteAmministratore.TabIndex = 0
        Me.NomeUtenteAmministratore.Text = "Amministratore"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label110)
        Me.GroupBox6.Controls.Add(Me.txtpercoloregiallo)
        Me.GroupBox6.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox6.Controls.Add(Me.IndiceSelezioneUtente)
        Me.GroupBox6.Controls.Add(Me.GrigliaUtenti)
        Me.GroupBox6.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox6.Location = New System.Drawing.Point(627, 113)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(351, 486)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        '
        'Label110
        '
        Me.Label110.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label110.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label110.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.Color.Gray
        Me.Label110.Location = New System.Drawing.Point(2, 9)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(347, 16)
        Me.Label110.TabIndex = 151
        Me.Label110.Text = "ELENCO UTENTI"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtpercoloregiallo
        '
        Me.txtpercoloregiallo.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.txtpercoloregiallo.Location = New System.Drawing.Point(110, 236)
        Me.txtpercoloregiallo.Name = "txtpercoloregiallo"
        Me.txtpercoloregiallo.Size = New System.Drawing.Size(109, 21)
        Me.txtpercoloregiallo.TabIndex = 146
        Me.txtpercoloregiallo.Visible = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(155, 96)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 145
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'IndiceSelezioneUtente
        '
        Me.IndiceSelezioneUtente.Location = New System.Drawing.Point(76, 143)
        Me.IndiceSelezioneUtente.Name = "IndiceSelezioneUtente"
        Me.IndiceSelezioneUtente.Size = New System.Drawing.Size(45, 21)
        Me.IndiceSelezioneUtente.TabIndex = 1
        Me.IndiceSelezioneUtente.Visible = False
        '
        'GrigliaUtenti
        '
        Me.GrigliaUtenti.AllowUserToAddRows = False
        Me.GrigliaUtenti.AllowUserToDeleteRows = False
        Me.GrigliaUtenti.AllowUserToResizeRows = False
        Me.GrigliaUtenti.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaUtenti.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaUtenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaUtenti.DefaultCellStyle = DataGridViewCellStyle4
        Me.GrigliaUtenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaUtenti.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaUtenti.Location = New System.Drawing.Point(2, 26)
        Me.GrigliaUtenti.Name = "GrigliaUtenti"
        Me.GrigliaUtenti.RowHeadersVisible = False
        Me.GrigliaUtenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaUtenti.Size = New System.Drawing.Size(347, 447)
        Me.GrigliaUtenti.TabIndex = 15
        Me.GrigliaUtenti.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label102)
        Me.GroupBox5.Controls.Add(Me.GroupBox11)
        Me.GroupBox5.Controls.Add(Me.GroupBox10)
        Me.GroupBox5.Controls.Add(Me.PercorsoImmagineUtente)
        Me.GroupBox5.Controls.Add(Me.GroupBox9)
        Me.GroupBox5.Controls.Add(Me.CancellaUtente)
        Me.GroupBox5.Controls.Add(Me.InserisciUtente)
        Me.GroupBox5.Controls.Add(Me.NuovoUtente)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.ConfermaPasswordUtente)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.NomeUtente)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.PasswordUtente)
        Me.GroupBox5.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox5.Location = New System.Drawing.Point(6, 113)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(615, 486)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        '
        'Label102
        '
        Me.Label102.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label102.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label102.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.Gray
        Me.Label102.Location = New System.Drawing.Point(2, 9)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(611, 16)
        Me.Label102.TabIndex = 150
        Me.Label102.Text = "UTENTE GUEST"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.ImmagineUtente)
        Me.GroupBox11.Controls.Add(Me.ShapeContainer2)
        Me.GroupBox11.Location = New System.Drawing.Point(529, 22)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(78, 83)
        Me.GroupBox11.TabIndex = 21
        Me.GroupBox11.TabStop = False
        '
        'ImmagineUtente
        '
        Me.ImmagineUtente.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ImmagineUtente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImmagineUtente.ErrorImage = Nothing
        Me.ImmagineUtente.Image = CType(resources.GetObject("ImmagineUtente.Image"), System.Drawing.Image)
        Me.ImmagineUtente.InitialImage = Nothing
        Me.ImmagineUtente.Location = New System.Drawing.Point(6, 13)
        Me.ImmagineUtente.Name = "ImmagineUtente"
        Me.ImmagineUtente.Size = New System.Drawing.Size(64, 64)
        Me.ImmagineUtente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ImmagineUtente.TabIndex = 12
        Me.ImmagineUtente.TabStop = False
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 17)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(72, 63)
        Me.ShapeContainer2.TabIndex = 13
        Me.ShapeContainer2.TabStop = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.BackColor = System.Drawing.Color.DarkGray
        Me.RectangleShape2.BackStyle = Microsoft.VisualBasic.PowerPacks.BackStyle.Opaque
        Me.RectangleShape2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Custom
        Me.RectangleShape2.Location = New System.Drawing.Point(6, -2)
        Me.RectangleShape2.Name = "RectangleShape3"
        Me.RectangleShape2.Size = New System.Drawing.Size(64, 64)
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.PermessiInterventi)
        Me.GroupBox10.Controls.Add(Me.PermessiCalendarioAppuntamenti)
        Me.GroupBox10.Controls.Add(Me.PermessiSollecitiPagamenti)
        Me.GroupBox10.Controls.Add(Me.PermessiRitenuteDAcconto)
        Me.GroupBox10.Controls.Add(Me.PermessiConsultazioneCommesse)
        Me.GroupBox10.Controls.Add(Me.PermessiStampaEtichette)
        Me.GroupBox10.Controls.Add(Me.PermessiGestioneAutomezziAziendali)
        Me.GroupBox10.Controls.Add(Me.PermessiDiarioPresenze)
        Me.GroupBox10.Controls.Add(Me.PermessiAnalisi)
        Me.GroupBox10.Controls.Add(Me.PermessiElencoClientiFornitori)
        Me.GroupBox10.Controls.Add(Me.PermessiPrimaNota)
        Me.GroupBox10.Controls.Add(Me.PermessiStampaMultiplaDocumenti)
        Me.GroupBox10.Controls.Add(Me.PermessiBanco)
        Me.GroupBox10.Controls.Add(Me.PermessiRaggruppamentoDocumenti)
        Me.GroupBox10.Controls.Add(Me.PermessiProvvigioniAgenti)
        Me.GroupBox10.Controls.Add(Me.PermessiRiba)
        Me.GroupBox10.Controls.Add(Me.PermessiRegistroELiquidazioneIva)
        Me.GroupBox10.Controls.Add(Me.PermessiDocumentiRicercaAvanzata)
        Me.GroupBox10.Controls.Add(Me.Label23)
        Me.GroupBox10.Controls.Add(Me.PermessiUtility)
        Me.GroupBox10.Controls.Add(Me.Label16)
        Me.GroupBox10.Controls.Add(Me.PermessiTabelle)
        Me.GroupBox10.Controls.Add(Me.PermessiMagazzino)
        Me.GroupBox10.Controls.Add(Me.PermessiStatistiche)
        Me.GroupBox10.Controls.Add(Me.PermessiAnagraficheRicercaAvanzata)
        Me.GroupBox10.Controls.Add(Me.PermessiAnagrafiche)
        Me.GroupBox10.Controls.Add(Me.PermessiScadenzario)
        Me.GroupBox10.Controls.Add(Me.PermessiDocumenti)
        Me.GroupBox10.Controls.Add(Me.ShapeContainer1)
        Me.GroupBox10.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox10.Location = New System.Drawing.Point(7, 133)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(601, 346)
        Me.GroupBox10.TabIndex = 18
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "PERMESSI UTENTE GUEST"
        '
        'PermessiInterventi
        '
        Me.PermessiInterventi.AutoSize = True
        Me.PermessiInterventi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiInterventi.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiInterventi.Location = New System.Drawing.Point(376, 271)
        Me.PermessiInterventi.Name = "PermessiInterventi"
        Me.PermessiInterventi.Size = New System.Drawing.Size(151, 19)
        Me.PermessiInterventi.TabIndex = 35
        Me.PermessiInterventi.TabStop = False
        Me.PermessiInterventi.Text = "Interventi / Riparazioni"
        Me.PermessiInterventi.UseVisualStyleBackColor = True
        '
        'PermessiCalendarioAppuntamenti
        '
        Me.PermessiCalendarioAppuntamenti.AutoSize = True
        Me.PermessiCalendarioAppuntamenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCalendarioAppuntamenti.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiCalendarioAppuntamenti.Location = New System.Drawing.Point(376, 242)
        Me.PermessiCalendarioAppuntamenti.Name = "PermessiCalendarioAppuntamenti"
        Me.PermessiCalendarioAppuntamenti.Size = New System.Drawing.Size(169, 19)
        Me.PermessiCalendarioAppuntamenti.TabIndex = 34
        Me.PermessiCalendarioAppuntamenti.TabStop = False
        Me.PermessiCalendarioAppuntamenti.Text = "Calendario Appuntamenti"
        Me.PermessiCalendarioAppuntamenti.UseVisualStyleBackColor = True
        '
        'PermessiSollecitiPagamenti
        '
        Me.PermessiSollecitiPagamenti.AutoSize = True
        Me.PermessiSollecitiPagamenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiSollecitiPagamenti.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiSollecitiPagamenti.Location = New System.Drawing.Point(376, 220)
        Me.PermessiSollecitiPagamenti.Name = "PermessiSollecitiPagamenti"
        Me.PermessiSollecitiPagamenti.Size = New System.Drawing.Size(135, 19)
        Me.PermessiSollecitiPagamenti.TabIndex = 33
        Me.PermessiSollecitiPagamenti.TabStop = False
        Me.PermessiSollecitiPagamenti.Text = "Solleciti Pagamenti"
        Me.PermessiSollecitiPagamenti.UseVisualStyleBackColor = True
        '
        'PermessiRitenuteDAcconto
        '
        Me.PermessiRitenuteDAcconto.AutoSize = True
        Me.PermessiRitenuteDAcconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiRitenuteDAcconto.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiRitenuteDAcconto.Location = New System.Drawing.Point(376, 77)
        Me.PermessiRitenuteDAcconto.Name = "PermessiRitenuteDAcconto"
        Me.PermessiRitenuteDAcconto.Size = New System.Drawing.Size(133, 19)
        Me.PermessiRitenuteDAcconto.TabIndex = 32
        Me.PermessiRitenuteDAcconto.TabStop = False
        Me.PermessiRitenuteDAcconto.Text = "Ritenute d'Acconto"
        Me.PermessiRitenuteDAcconto.UseVisualStyleBackColor = True
        '
        'PermessiConsultazioneCommesse
        '
        Me.PermessiConsultazioneCommesse.AutoSize = True
        Me.PermessiConsultazioneCommesse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiConsultazioneCommesse.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiConsultazioneCommesse.Location = New System.Drawing.Point(376, 197)
        Me.PermessiConsultazioneCommesse.Name = "PermessiConsultazioneCommesse"
        Me.PermessiConsultazioneCommesse.Size = New System.Drawing.Size(174, 19)
        Me.PermessiConsultazioneCommesse.TabIndex = 31
        Me.PermessiConsultazioneCommesse.TabStop = False
        Me.PermessiConsultazioneCommesse.Text = "Consultazione Commesse"
        Me.PermessiConsultazioneCommesse.UseVisualStyleBackColor = True
        '
        'PermessiStampaEtichette
        '
        Me.PermessiStampaEtichette.AutoSize = True
        Me.PermessiStampaEtichette.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiStampaEtichette.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiStampaEtichette.Location = New System.Drawing.Point(16, 315)
        Me.PermessiStampaEtichette.Name = "PermessiStampaEtichette"
        Me.PermessiStampaEtichette.Size = New System.Drawing.Size(123, 19)
        Me.PermessiStampaEtichette.TabIndex = 30
        Me.PermessiStampaEtichette.TabStop = False
        Me.PermessiStampaEtichette.Text = "Stampa Etichette"
        Me.PermessiStampaEtichette.UseVisualStyleBackColor = True
        '
        'PermessiGestioneAutomezziAziendali
        '
        Me.PermessiGestioneAutomezziAziendali.AutoSize = True
        Me.PermessiGestioneAutomezziAziendali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiGestioneAutomezziAziendali.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiGestioneAutomezziAziendali.Location = New System.Drawing.Point(16, 292)
        Me.PermessiGestioneAutomezziAziendali.Name = "PermessiGestioneAutomezziAziendali"
        Me.PermessiGestioneAutomezziAziendali.Size = New System.Drawing.Size(192, 19)
        Me.PermessiGestioneAutomezziAziendali.TabIndex = 29
        Me.PermessiGestioneAutomezziAziendali.TabStop = False
        Me.PermessiGestioneAutomezziAziendali.Text = "Gestione Automezzi Aziendali"
        Me.PermessiGestioneAutomezziAziendali.UseVisualStyleBackColor = True
        '
        'PermessiDiarioPresenze
        '
        Me.PermessiDiarioPresenze.AutoSize = True
        Me.PermessiDiarioPresenze.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiDiarioPresenze.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiDiarioPresenze.Location = New System.Drawing.Point(16, 269)
        Me.PermessiDiarioPresenze.Name = "PermessiDiarioPresenze"
        Me.PermessiDiarioPresenze.Size = New System.Drawing.Size(116, 19)
        Me.PermessiDiarioPresenze.TabIndex = 28
        Me.PermessiDiarioPresenze.TabStop = False
        Me.PermessiDiarioPresenze.Text = "Diario Presenze"
        Me.PermessiDiarioPresenze.UseVisualStyleBackColor = True
        '
        'PermessiAnalisi
        '
        Me.PermessiAnalisi.AutoSize = True
        Me.PermessiAnalisi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiAnalisi.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiAnalisi.Location = New System.Drawing.Point(16, 101)
        Me.PermessiAnalisi.Name = "PermessiAnalisi"
        Me.PermessiAnalisi.Size = New System.Drawing.Size(64, 19)
        Me.PermessiAnalisi.TabIndex = 27
        Me.PermessiAnalisi.TabStop = False
        Me.PermessiAnalisi.Text = "Analisi"
        Me.PermessiAnalisi.UseVisualStyleBackColor = True
        '
        'PermessiElencoClientiFornitori
        '
        Me.PermessiElencoClientiFornitori.AutoSize = True
        Me.PermessiElencoClientiFornitori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiElencoClientiFornitori.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiElencoClientiFornitori.Location = New System.Drawing.Point(376, 125)
        Me.PermessiElencoClientiFornitori.Name = "PermessiElencoClientiFornitori"
        Me.PermessiElencoClientiFornitori.Size = New System.Drawing.Size(158, 19)
        Me.PermessiElencoClientiFornitori.TabIndex = 26
        Me.PermessiElencoClientiFornitori.TabStop = False
        Me.PermessiElencoClientiFornitori.Text = "Elenco Clienti / Fornitori"
        Me.PermessiElencoClientiFornitori.UseVisualStyleBackColor = True
        '
        'PermessiPrimaNota
        '
        Me.PermessiPrimaNota.AutoSize = True
        Me.PermessiPrimaNota.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiPrimaNota.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiPrimaNota.Location = New System.Drawing.Point(16, 174)
        Me.PermessiPrimaNota.Name = "PermessiPrimaNota"
        Me.PermessiPrimaNota.Size = New System.Drawing.Size(89, 19)
        Me.PermessiPrimaNota.TabIndex = 25
        Me.PermessiPrimaNota.TabStop = False
        Me.PermessiPrimaNota.Text = "Prima Nota"
        Me.PermessiPrimaNota.UseVisualStyleBackColor = True
        '
        'PermessiStampaMultiplaDocumenti
        '
        Me.PermessiStampaMultiplaDocumenti.AutoSize = True
        Me.PermessiStampaMultiplaDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiStampaMultiplaDocumenti.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiStampaMultiplaDocumenti.Location = New System.Drawing.Point(376, 174)
        Me.PermessiStampaMultiplaDocumenti.Name = "PermessiStampaMultiplaDocumenti"
        Me.PermessiStampaMultiplaDocumenti.Size = New System.Drawing.Size(181, 19)
        Me.PermessiStampaMultiplaDocumenti.TabIndex = 24
        Me.PermessiStampaMultiplaDocumenti.TabStop = False
        Me.PermessiStampaMultiplaDocumenti.Text = "Stampa Multipla Documenti"
        Me.PermessiStampaMultiplaDocumenti.UseVisualStyleBackColor = True
        '
        'PermessiBanco
        '
        Me.PermessiBanco.AutoSize = True
        Me.PermessiBanco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiBanco.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiBanco.Location = New System.Drawing.Point(16, 198)
        Me.PermessiBanco.Name = "PermessiBanco"
        Me.PermessiBanco.Size = New System.Drawing.Size(120, 19)
        Me.PermessiBanco.TabIndex = 23
        Me.PermessiBanco.TabStop = False
        Me.PermessiBanco.Text = "Vendita al Banco"
        Me.PermessiBanco.UseVisualStyleBackColor = True
        '
        'PermessiRaggruppamentoDocumenti
        '
        Me.PermessiRaggruppamentoDocumenti.AutoSize = True
        Me.PermessiRaggruppamentoDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiRaggruppamentoDocumenti.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiRaggruppamentoDocumenti.Location = New System.Drawing.Point(376, 150)
        Me.PermessiRaggruppamentoDocumenti.Name = "PermessiRaggruppamentoDocumenti"
        Me.PermessiRaggruppamentoDocumenti.Size = New System.Drawing.Size(188, 19)
        Me.PermessiRaggruppamentoDocumenti.TabIndex = 22
        Me.PermessiRaggruppamentoDocumenti.TabStop = False
        Me.PermessiRaggruppamentoDocumenti.Text = "Raggruppamento Documenti"
        Me.PermessiRaggruppamentoDocumenti.UseVisualStyleBackColor = True
        '
        'PermessiProvvigioniAgenti
        '
        Me.PermessiProvvigioniAgenti.AutoSize = True
        Me.PermessiProvvigioniAgenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiProvvigioniAgenti.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiProvvigioniAgenti.Location = New System.Drawing.Point(376, 101)
        Me.PermessiProvvigioniAgenti.Name = "PermessiProvvigioniAgenti"
        Me.PermessiProvvigioniAgenti.Size = New System.Drawing.Size(127, 19)
        Me.PermessiProvvigioniAgenti.TabIndex = 21
        Me.PermessiProvvigioniAgenti.TabStop = False
        Me.PermessiProvvigioniAgenti.Text = "Provvigioni Agenti"
        Me.PermessiProvvigioniAgenti.UseVisualStyleBackColor = True
        '
        'PermessiRiba
        '
        Me.PermessiRiba.AutoSize = True
        Me.PermessiRiba.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiRiba.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiRiba.Location = New System.Drawing.Point(376, 29)
        Me.PermessiRiba.Name = "PermessiRiba"
        Me.PermessiRiba.Size = New System.Drawing.Size(58, 19)
        Me.PermessiRiba.TabIndex = 20
        Me.PermessiRiba.TabStop = False
        Me.PermessiRiba.Text = "Ri.Ba."
        Me.PermessiRiba.UseVisualStyleBackColor = True
        '
        'PermessiRegistroELiquidazioneIva
        '
        Me.PermessiRegistroELiquidazioneIva.AutoSize = True
        Me.PermessiRegistroELiquidazioneIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiRegistroELiquidazioneIva.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiRegistroELiquidazioneIva.Location = New System.Drawing.Point(376, 53)
        Me.PermessiRegistroELiquidazioneIva.Name = "PermessiRegistroELiquidazioneIva"
        Me.PermessiRegistroELiquidazioneIva.Size = New System.Drawing.Size(177, 19)
        Me.PermessiRegistroELiquidazioneIva.TabIndex = 19
        Me.PermessiRegistroELiquidazioneIva.TabStop = False
        Me.PermessiRegistroELiquidazioneIva.Text = "Registro e Liquidazione Iva"
        Me.PermessiRegistroELiquidazioneIva.UseVisualStyleBackColor = True
        '
        'PermessiDocumentiRicercaAvanzata
        '
        Me.PermessiDocumentiRicercaAvanzata.AutoSize = True
        Me.PermessiDocumentiRicercaAvanzata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiDocumentiRicercaAvanzata.Enabled = False
        Me.PermessiDocumentiRicercaAvanzata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PermessiDocumentiRicercaAvanzata.ForeColor = System.Drawing.SystemColors.MenuText
    End Sub

End Class
