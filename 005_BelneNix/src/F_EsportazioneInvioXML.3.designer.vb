Partial Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mai nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_EsportazioneInvioXML))
        '
        'Label68
        '
        Me.Label68.Text = "Contatti"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.White
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label69.Location = New System.Drawing.Point(71, 52)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(42, 15)
        Me.Label69.TabIndex = 335
        Me.Label69.Text = "Email:"
        '
        'Email
        '
        Me.Email.BackColor = System.Drawing.Color.White
        Me.Email.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email.Location = New System.Drawing.Point(115, 50)
        Me.Email.MaxLength = 100
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(362, 21)
        Me.Email.TabIndex = 2
        '
        'Telefono
        '
        Me.Telefono.BackColor = System.Drawing.Color.White
        Me.Telefono.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Telefono.Location = New System.Drawing.Point(115, 28)
        Me.Telefono.MaxLength = 12
        Me.Telefono.Name = "Telefono"
        Me.Telefono.Size = New System.Drawing.Size(362, 21)
        Me.Telefono.TabIndex = 0
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.White
        Me.Label70.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(56, 31)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(57, 15)
        Me.Label70.TabIndex = 153
        Me.Label70.Text = "Telefono:"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label33)
        Me.GroupBox24.Controls.Add(Me.Label32)
        Me.GroupBox24.Controls.Add(Me.Label31)
        Me.GroupBox24.Controls.Add(Me.Label36)
        Me.GroupBox24.Controls.Add(Me.Label37)
        Me.GroupBox24.Controls.Add(Me.PersonaFisicaRappresentanteFiscale)
        Me.GroupBox24.Controls.Add(Me.PersonaGiuridicaRappresentanteFiscale)
        Me.GroupBox24.Controls.Add(Me.IDPaeseRappresentanteFiscale)
        Me.GroupBox24.Controls.Add(Me.CognomeRappresentanteFiscale)
        Me.GroupBox24.Controls.Add(Me.NomeRappresentanteFiscale)
        Me.GroupBox24.Controls.Add(Me.IDCodiceRappresentanteFiscale)
        Me.GroupBox24.Controls.Add(Me.DenominazioneRappresentanteFiscale)
        Me.GroupBox24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.Location = New System.Drawing.Point(494, 123)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(277, 192)
        Me.GroupBox24.TabIndex = 166
        Me.GroupBox24.TabStop = False
        '
        'Label33
        '
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.DarkGray
        Me.Label33.Location = New System.Drawing.Point(5, 134)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(268, 16)
        Me.Label33.TabIndex = 340
        Me.Label33.Text = "Nome                            / Cognome"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DarkGray
        Me.Label32.Location = New System.Drawing.Point(5, 93)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(268, 16)
        Me.Label32.TabIndex = 339
        Me.Label32.Text = "Ragione Sociale"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.DarkGray
        Me.Label31.Location = New System.Drawing.Point(5, 51)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(268, 16)
        Me.Label31.TabIndex = 338
        Me.Label31.Text = "ID Paese / Codice"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Gray
        Me.Label36.Location = New System.Drawing.Point(3, 10)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(271, 16)
        Me.Label36.TabIndex = 337
        Me.Label36.Text = "Rappresentente Legale"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(144, 32)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(10, 15)
        Me.Label37.TabIndex = 165
        Me.Label37.Text = "/"
        '
        'PersonaFisicaRappresentanteFiscale
        '
        Me.PersonaFisicaRappresentanteFiscale.AutoSize = True
        Me.PersonaFisicaRappresentanteFiscale.BackColor = System.Drawing.Color.White
        Me.PersonaFisicaRappresentanteFiscale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PersonaFisicaRappresentanteFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PersonaFisicaRappresentanteFiscale.Location = New System.Drawing.Point(166, 30)
        Me.PersonaFisicaRappresentanteFiscale.Name = "PersonaFisicaRappresentanteFiscale"
        Me.PersonaFisicaRappresentanteFiscale.Size = New System.Drawing.Size(104, 19)
        Me.PersonaFisicaRappresentanteFiscale.TabIndex = 164
        Me.PersonaFisicaRappresentanteFiscale.Text = "Persona fisica"
        Me.PersonaFisicaRappresentanteFiscale.UseVisualStyleBackColor = False
        '
        'PersonaGiuridicaRappresentanteFiscale
        '
        Me.PersonaGiuridicaRappresentanteFiscale.AutoSize = True
        Me.PersonaGiuridicaRappresentanteFiscale.BackColor = System.Drawing.Color.White
        Me.PersonaGiuridicaRappresentanteFiscale.Checked = True
        Me.PersonaGiuridicaRappresentanteFiscale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PersonaGiuridicaRappresentanteFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PersonaGiuridicaRappresentanteFiscale.Location = New System.Drawing.Point(17, 30)
        Me.PersonaGiuridicaRappresentanteFiscale.Name = "PersonaGiuridicaRappresentanteFiscale"
        Me.PersonaGiuridicaRappresentanteFiscale.Size = New System.Drawing.Size(122, 19)
        Me.PersonaGiuridicaRappresentanteFiscale.TabIndex = 163
        Me.PersonaGiuridicaRappresentanteFiscale.TabStop = True
        Me.PersonaGiuridicaRappresentanteFiscale.Text = "Persona giuridica"
        Me.PersonaGiuridicaRappresentanteFiscale.UseVisualStyleBackColor = False
        '
        'IDPaeseRappresentanteFiscale
        '
        Me.IDPaeseRappresentanteFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDPaeseRappresentanteFiscale.Location = New System.Drawing.Point(5, 69)
        Me.IDPaeseRappresentanteFiscale.MaxLength = 2
        Me.IDPaeseRappresentanteFiscale.Name = "IDPaeseRappresentanteFiscale"
        Me.IDPaeseRappresentanteFiscale.Size = New System.Drawing.Size(54, 21)
        Me.IDPaeseRappresentanteFiscale.TabIndex = 0
        '
        'CognomeRappresentanteFiscale
        '
        Me.CognomeRappresentanteFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CognomeRappresentanteFiscale.Location = New System.Drawing.Point(130, 153)
        Me.CognomeRappresentanteFiscale.MaxLength = 60
        Me.CognomeRappresentanteFiscale.Name = "CognomeRappresentanteFiscale"
        Me.CognomeRappresentanteFiscale.Size = New System.Drawing.Size(143, 21)
        Me.CognomeRappresentanteFiscale.TabIndex = 4
        '
        'NomeRappresentanteFiscale
        '
        Me.NomeRappresentanteFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeRappresentanteFiscale.Location = New System.Drawing.Point(5, 153)
        Me.NomeRappresentanteFiscale.MaxLength = 60
        Me.NomeRappresentanteFiscale.Name = "NomeRappresentanteFiscale"
        Me.NomeRappresentanteFiscale.Size = New System.Drawing.Size(124, 21)
        Me.NomeRappresentanteFiscale.TabIndex = 3
        '
        'IDCodiceRappresentanteFiscale
        '
        Me.IDCodiceRappresentanteFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDCodiceRappresentanteFiscale.Location = New System.Drawing.Point(61, 69)
        Me.IDCodiceRappresentanteFiscale.MaxLength = 28
        Me.IDCodiceRappresentanteFiscale.Name = "IDCodiceRappresentanteFiscale"
        Me.IDCodiceRappresentanteFiscale.Size = New System.Drawing.Size(212, 21)
        Me.IDCodiceRappresentanteFiscale.TabIndex = 1
        '
        'DenominazioneRappresentanteFiscale
        '
        Me.DenominazioneRappresentanteFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DenominazioneRappresentanteFiscale.Location = New System.Drawing.Point(5, 111)
        Me.DenominazioneRappresentanteFiscale.MaxLength = 80
        Me.DenominazioneRappresentanteFiscale.Name = "DenominazioneRappresentanteFiscale"
        Me.DenominazioneRappresentanteFiscale.Size = New System.Drawing.Size(268, 21)
        Me.DenominazioneRappresentanteFiscale.TabIndex = 2
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label23)
        Me.GroupBox12.Controls.Add(Me.Label21)
        Me.GroupBox12.Controls.Add(Me.ComuneCedente)
        Me.GroupBox12.Controls.Add(Me.NazioneCedente)
        Me.GroupBox12.Controls.Add(Me.CapCedente)
        Me.GroupBox12.Controls.Add(Me.IndirizzoCedente)
        Me.GroupBox12.Controls.Add(Me.Label22)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(3, 201)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(482, 77)
        Me.GroupBox12.TabIndex = 163
        Me.GroupBox12.TabStop = False
        '
        'Label23
        '
        Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Location = New System.Drawing.Point(3, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(475, 16)
        Me.Label23.TabIndex = 336
        Me.Label23.Text = "Sede"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(4, 52)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(111, 15)
        Me.Label21.TabIndex = 335
        Me.Label21.Text = "Cap / Comune / N.:"
        '
        'ComuneCedente
        '
        Me.ComuneCedente.BackColor = System.Drawing.SystemColors.Info
        Me.ComuneCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneCedente.Location = New System.Drawing.Point(171, 50)
        Me.ComuneCedente.MaxLength = 60
        Me.ComuneCedente.Name = "ComuneCedente"
        Me.ComuneCedente.Size = New System.Drawing.Size(269, 21)
        Me.ComuneCedente.TabIndex = 2
        '
        'NazioneCedente
        '
        Me.NazioneCedente.BackColor = System.Drawing.SystemColors.Info
        Me.NazioneCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NazioneCedente.Location = New System.Drawing.Point(441, 50)
        Me.NazioneCedente.MaxLength = 2
        Me.NazioneCedente.Name = "NazioneCedente"
        Me.NazioneCedente.Size = New System.Drawing.Size(36, 21)
        Me.NazioneCedente.TabIndex = 3
        '
        'CapCedente
        '
        Me.CapCedente.BackColor = System.Drawing.SystemColors.Info
        Me.CapCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapCedente.Location = New System.Drawing.Point(115, 50)
        Me.CapCedente.MaxLength = 5
        Me.CapCedente.Name = "CapCedente"
        Me.CapCedente.Size = New System.Drawing.Size(55, 21)
        Me.CapCedente.TabIndex = 1
        '
        'IndirizzoCedente
        '
        Me.IndirizzoCedente.BackColor = System.Drawing.SystemColors.Info
        Me.IndirizzoCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoCedente.Location = New System.Drawing.Point(115, 28)
        Me.IndirizzoCedente.MaxLength = 80
        Me.IndirizzoCedente.Name = "IndirizzoCedente"
        Me.IndirizzoCedente.Size = New System.Drawing.Size(362, 21)
        Me.IndirizzoCedente.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.White
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(58, 31)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 15)
        Me.Label22.TabIndex = 153
        Me.Label22.Text = "Indirizzo:"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label24)
        Me.GroupBox14.Controls.Add(Me.Label25)
        Me.GroupBox14.Controls.Add(Me.ComuneStabileOrganizzazione)
        Me.GroupBox14.Controls.Add(Me.NazioneStabileOrganizzazione)
        Me.GroupBox14.Controls.Add(Me.CapStabileOrganizzazione)
        Me.GroupBox14.Controls.Add(Me.IndirizzoStabileOrganizzazione)
        Me.GroupBox14.Controls.Add(Me.Label26)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(3, 274)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(482, 77)
        Me.GroupBox14.TabIndex = 164
        Me.GroupBox14.TabStop = False
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Location = New System.Drawing.Point(3, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(475, 16)
        Me.Label24.TabIndex = 337
        Me.Label24.Text = "Stabile Organizzazione"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.White
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(1, 54)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(111, 15)
        Me.Label25.TabIndex = 336
        Me.Label25.Text = "Cap / Comune / N.:"
        '
        'ComuneStabileOrganizzazione
        '
        Me.ComuneStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneStabileOrganizzazione.Location = New System.Drawing.Point(171, 50)
        Me.ComuneStabileOrganizzazione.MaxLength = 60
        Me.ComuneStabileOrganizzazione.Name = "ComuneStabileOrganizzazione"
        Me.ComuneStabileOrganizzazione.Size = New System.Drawing.Size(269, 21)
        Me.ComuneStabileOrganizzazione.TabIndex = 2
        '
        'NazioneStabileOrganizzazione
        '
        Me.NazioneStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NazioneStabileOrganizzazione.Location = New System.Drawing.Point(441, 50)
        Me.NazioneStabileOrganizzazione.MaxLength = 2
        Me.NazioneStabileOrganizzazione.Name = "NazioneStabileOrganizzazione"
        Me.NazioneStabileOrganizzazione.Size = New System.Drawing.Size(36, 21)
        Me.NazioneStabileOrganizzazione.TabIndex = 3
        '
        'CapStabileOrganizzazione
        '
        Me.CapStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapStabileOrganizzazione.Location = New System.Drawing.Point(115, 50)
        Me.CapStabileOrganizzazione.MaxLength = 5
        Me.CapStabileOrganizzazione.Name = "CapStabileOrganizzazione"
        Me.CapStabileOrganizzazione.Size = New System.Drawing.Size(55, 21)
        Me.CapStabileOrganizzazione.TabIndex = 1
        '
        'IndirizzoStabileOrganizzazione
        '
        Me.IndirizzoStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoStabileOrganizzazione.Location = New System.Drawing.Point(115, 28)
        Me.IndirizzoStabileOrganizzazione.MaxLength = 80
        Me.IndirizzoStabileOrganizzazione.Name = "IndirizzoStabileOrganizzazione"
        Me.IndirizzoStabileOrganizzazione.Size = New System.Drawing.Size(362, 21)
        Me.IndirizzoStabileOrganizzazione.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(58, 31)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 15)
        Me.Label26.TabIndex = 153
        Me.Label26.Text = "Indirizzo:"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label27)
        Me.GroupBox19.Controls.Add(Me.InLiquidazione)
        Me.GroupBox19.Controls.Add(Me.SocioUnico)
        Me.GroupBox19.Controls.Add(Me.CapitaleSociale)
        Me.GroupBox19.Controls.Add(Me.NumeroREA)
        Me.GroupBox19.Controls.Add(Me.Ufficio)
        Me.GroupBox19.Controls.Add(Me.Label29)
        Me.GroupBox19.Controls.Add(Me.Label30)
        Me.GroupBox19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(494, 36)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(482, 91)
        Me.GroupBox19.TabIndex = 165
        Me.GroupBox19.TabStop = False
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Gray
        Me.Label27.Location = New System.Drawing.Point(4, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(475, 16)
        Me.Label27.TabIndex = 338
        Me.Label27.Text = "Iscrizione REA"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InLiquidazione
        '
        Me.InLiquidazione.AutoSize = True
        Me.InLiquidazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InLiquidazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InLiquidazione.Location = New System.Drawing.Point(346, 52)
        Me.InLiquidazione.Name = "InLiquidazione"
        Me.InLiquidazione.Size = New System.Drawing.Size(109, 19)
        Me.InLiquidazione.TabIndex = 159
        Me.InLiquidazione.TabStop = False
        Me.InLiquidazione.Text = "In Liquidazione"
        Me.InLiquidazione.UseVisualStyleBackColor = True
        '
        'SocioUnico
        '
        Me.SocioUnico.AutoSize = True
        Me.SocioUnico.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SocioUnico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SocioUnico.Location = New System.Drawing.Point(242, 52)
        Me.SocioUnico.Name = "SocioUnico"
        Me.SocioUnico.Size = New System.Drawing.Size(92, 19)
        Me.SocioUnico.TabIndex = 158
        Me.SocioUnico.TabStop = False
        Me.SocioUnico.Text = "Socio Unico"
        Me.SocioUnico.UseVisualStyleBackColor = True
        '
        'CapitaleSociale
        '
        Me.CapitaleSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapitaleSociale.Location = New System.Drawing.Point(115, 50)
        Me.CapitaleSociale.MaxLength = 15
        Me.CapitaleSociale.Name = "CapitaleSociale"
        Me.CapitaleSociale.Size = New System.Drawing.Size(98, 21)
        Me.CapitaleSociale.TabIndex = 2
        Me.CapitaleSociale.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NumeroREA
        '
        Me.NumeroREA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroREA.Location = New System.Drawing.Point(171, 28)
        Me.NumeroREA.MaxLength = 20
        Me.NumeroREA.Name = "NumeroREA"
        Me.NumeroREA.Size = New System.Drawing.Size(306, 21)
        Me.NumeroREA.TabIndex = 1
        '
        'Ufficio
        '
        Me.Ufficio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ufficio.Location = New System.Drawing.Point(115, 28)
        Me.Ufficio.MaxLength = 2
        Me.Ufficio.Name = "Ufficio"
        Me.Ufficio.Size = New System.Drawing.Size(55, 21)
        Me.Ufficio.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.White
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(19, 31)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(94, 15)
        Me.Label29.TabIndex = 153
        Me.Label29.Text = "Ufficio / N° REA:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.White
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(13, 53)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 15)
        Me.Label30.TabIndex = 155
        Me.Label30.Text = "Capitale Sociale:"
        '
        'Art73
        '
        Me.Art73.AutoSize = True
        Me.Art73.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Art73.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Art73.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Art73.ForeColor = System.Drawing.Color.Gray
        Me.Art73.Location = New System.Drawing.Point(492, 14)
        Me.Art73.Name = "Art73"
        Me.Art73.Size = New System.Drawing.Size(87, 19)
        Me.Art73.TabIndex = 0
        Me.Art73.TabStop = False
        Me.Art73.Text = "Articolo 73"
        Me.Art73.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label52)
        Me.GroupBox9.Controls.Add(Me.RiferimentoAmministrazione)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.Label44)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.Label16)
        Me.GroupBox9.Controls.Add(Me.RegimeFiscaleCedente)
        Me.GroupBox9.Controls.Add(Me.IDPaeseCedente)
        Me.GroupBox9.Controls.Add(Me.CognomeCedente)
        Me.GroupBox9.Controls.Add(Me.PersonaFisica)
        Me.GroupBox9.Controls.Add(Me.NomeCedente)
        Me.GroupBox9.Controls.Add(Me.PersonaGiuridica)
        Me.GroupBox9.Controls.Add(Me.IDCodiceCedente)
        Me.GroupBox9.Controls.Add(Me.DenominazioneCedente)
        Me.GroupBox9.Controls.Add(Me.Label14)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.Label20)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(482, 192)
        Me.GroupBox9.TabIndex = 160
        Me.GroupBox9.TabStop = False
        '
        'Label52
        '
        Me.Label52.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Gray
        Me.Label52.Location = New System.Drawing.Point(3, 10)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(475, 16)
        Me.Label52.TabIndex = 332
        Me.Label52.Text = "Dati Anagrafici"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RiferimentoAmministrazione
        '
        Me.RiferimentoAmministrazione.BackColor = System.Drawing.SystemColors.Window
        Me.RiferimentoAmministrazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoAmministrazione.Location = New System.Drawing.Point(117, 164)
        Me.RiferimentoAmministrazione.MaxLength = 20
        Me.RiferimentoAmministrazione.Name = "RiferimentoAmministrazione"
        Me.RiferimentoAmministrazione.Size = New System.Drawing.Size(360, 21)
        Me.RiferimentoAmministrazione.TabIndex = 167
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(26, 167)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 15)
        Me.Label15.TabIndex = 166
        Me.Label15.Text = "Rif. Amministr.:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.White
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(80, 31)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(34, 15)
        Me.Label44.TabIndex = 165
        Me.Label44.Text = "Tipo:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(247, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(10, 15)
        Me.Label17.TabIndex = 160
        Me.Label17.Text = "/"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(17, 54)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 15)
        Me.Label16.TabIndex = 159
        Me.Label16.Text = "Regime Fiscale:"
        '
        'RegimeFiscaleCedente
        '
        Me.RegimeFiscaleCedente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RegimeFiscaleCedente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RegimeFiscaleCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegimeFiscaleCedente.FormattingEnabled = True
        Me.RegimeFiscaleCedente.IntegralHeight = False
        Me.RegimeFiscaleCedente.Items.AddRange(New Object() {"RF01 - Ordinario", "RF02 - Contribuenti minimi (art.1, c.96-117, L. 244/07)", "RF04 - Agricoltura e attività connesse e pesca (artt.34 e 34-bis, DPR 633/72)", "RF05 - Vendita sali e tabacchi (art.74, c.1, DPR. 633/72)", "RF06 - Commercio fiammiferi (art.74, c.1, DPR 633/72)", "RF07 - Editoria (art.74, c.1, DPR 633/72)", "RF08 - Gestione servizi telefonia pubblica (art.74, c.1, DPR 633/72)", "RF09 - Rivendita documenti di trasporto pubblico e di sosta (art.74, c.1, DPR 633/72)", "RF10 - Intrattenimenti, giochi e altre attività di cui alla tariffa allegata al DPR 640/72" & _
                    " (art.74, c.6, DPR 633/72)", "RF11 - Agenzie viaggi e turismo (art.74-ter, DPR 633/72)", "RF12 - Agriturismo (art.5, c.2, L. 413/91)", "RF13 - Vendite a domicilio (art.25-bis, c.6, DPR 600/73)", "RF14 - Rivendita beni usati, oggetti d’arte, d’antiquariato o da collezione (art.36, DL 41/95)", "RF15 - Agenzie di vendite all’asta di oggetti d’arte, antiquariato o da collezione (art.40-bis, DL 41/95)", "RF16 - IVA per cassa P.A. (art.6, c.5, DPR 633/72)", "RF17 - IVA per cassa soggetti con vol. d’affari inferiore ad euro 200.000 (art.7, DL 185/2008)", "RF18 - Altro", "RF19 - Regime forfettario (art.1, c.54-89, L. 190/2014)"})
        Me.RegimeFiscaleCedente.Location = New System.Drawing.Point(117, 51)
        Me.RegimeFiscaleCedente.Name = "RegimeFiscaleCedente"
        Me.RegimeFiscaleCedente.Size = New System.Drawing.Size(360, 23)
        Me.RegimeFiscaleCedente.TabIndex = 158
        Me.RegimeFiscaleCedente.TabStop = False
        '
        'IDPaeseCedente
        '
        Me.IDPaeseCedente.BackColor = System.Drawing.SystemColors.Info
        Me.IDPaeseCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDPaeseCedente.Location = New System.Drawing.Point(117, 76)
        Me.IDPaeseCedente.MaxLength = 2
        Me.IDPaeseCedente.Name = "IDPaeseCedente"
        Me.IDPaeseCedente.ReadOnly = True
        Me.IDPaeseCedente.Size = New System.Drawing.Size(54, 21)
        Me.IDPaeseCedente.TabIndex = 0
        '
        'CognomeCedente
        '
        Me.CognomeCedente.BackColor = System.Drawing.Color.White
        Me.CognomeCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CognomeCedente.Location = New System.Drawing.Point(117, 142)
        Me.CognomeCedente.MaxLength = 60
        Me.CognomeCedente.Name = "CognomeCedente"
        Me.CognomeCedente.Size = New System.Drawing.Size(360, 21)
        Me.CognomeCedente.TabIndex = 157
        '
        'PersonaFisica
        '
        Me.PersonaFisica.AutoSize = True
        Me.PersonaFisica.BackColor = System.Drawing.Color.White
        Me.PersonaFisica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PersonaFisica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PersonaFisica.Location = New System.Drawing.Point(273, 29)
        Me.PersonaFisica.Name = "PersonaFisica"
        Me.PersonaFisica.Size = New System.Drawing.Size(104, 19)
        Me.PersonaFisica.TabIndex = 154
        Me.PersonaFisica.Text = "Persona fisica"
        Me.PersonaFisica.UseVisualStyleBackColor = False
        '
        'NomeCedente
        '
        Me.NomeCedente.BackColor = System.Drawing.Color.White
        Me.NomeCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeCedente.Location = New System.Drawing.Point(117, 120)
        Me.NomeCedente.MaxLength = 60
        Me.NomeCedente.Name = "NomeCedente"
        Me.NomeCedente.Size = New System.Drawing.Size(360, 21)
        Me.NomeCedente.TabIndex = 156
        '
        'PersonaGiuridica
        '
        Me.PersonaGiuridica.AutoSize = True
        Me.PersonaGiuridica.BackColor = System.Drawing.Color.White
        Me.PersonaGiuridica.Checked = True
        Me.PersonaGiuridica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PersonaGiuridica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PersonaGiuridica.Location = New System.Drawing.Point(117, 29)
        Me.PersonaGiuridica.Name = "PersonaGiuridica"
        Me.PersonaGiuridica.Size = New System.Drawing.Size(122, 19)
        Me.PersonaGiuridica.TabIndex = 147
        Me.PersonaGiuridica.TabStop = True
        Me.PersonaGiuridica.Text = "Persona giuridica"
        Me.PersonaGiuridica.UseVisualStyleBackColor = False
        '
        'IDCodiceCedente
        '
        Me.IDCodiceCedente.BackColor = System.Drawing.SystemColors.Info
        Me.IDCodiceCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDCodiceCedente.Location = New System.Drawing.Point(173, 76)
        Me.IDCodiceCedente.MaxLength = 28
        Me.IDCodiceCedente.Name = "IDCodiceCedente"
        Me.IDCodiceCedente.ReadOnly = True
        Me.IDCodiceCedente.Size = New System.Drawing.Size(304, 21)
        Me.IDCodiceCedente.TabIndex = 144
        '
        'DenominazioneCedente
        '
        Me.DenominazioneCedente.BackColor = System.Drawing.SystemColors.Info
        Me.DenominazioneCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DenominazioneCedente.Location = New System.Drawing.Point(117, 98)
        Me.DenominazioneCedente.MaxLength = 80
        Me.DenominazioneCedente.Name = "DenominazioneCedente"
        Me.DenominazioneCedente.Size = New System.Drawing.Size(360, 21)
        Me.DenominazioneCedente.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(5, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(109, 15)
        Me.Label14.TabIndex = 143
        Me.Label14.Text = "ID Paese / Codice:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(13, 101)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 15)
        Me.Label18.TabIndex = 153
        Me.Label18.Text = "Ragione Sociale:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(70, 123)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 15)
        Me.Label19.TabIndex = 154
        Me.Label19.Text = "Nome:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(49, 145)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 15)
        Me.Label20.TabIndex = 155
        Me.Label20.Text = "Cognome:"
        '
        'GroupBoxCodiceRitenutaEnasarco
        '
        Me.GroupBoxCodiceRitenutaEnasarco.Controls.Add(Me.Label63)
        Me.GroupBoxCodiceRitenutaEnasarco.Controls.Add(Me.CodiceCausalePagamentoEnasarco)
        Me.GroupBoxCodiceRitenutaEnasarco.Controls.Add(Me.Label8)
        Me.GroupBoxCodiceRitenutaEnasarco.Controls.Add(Me.InfoCausalePagamento)
        Me.GroupBoxCodiceRitenutaEnasarco.Controls.Add(Me.CodiceCausalePagamentoRitenuta)
        Me.GroupBoxCodiceRitenutaEnasarco.Controls.Add(Me.Label9)
        Me.GroupBoxCodiceRitenutaEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCodiceRitenutaEnasarco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxCodiceRitenutaEnasarco.Location = New System.Drawing.Point(494, 321)
        Me.GroupBoxCodiceRitenutaEnasarco.Name = "GroupBoxCodiceRitenutaEnasarco"
        Me.GroupBoxCodiceRitenutaEnasarco.Size = New System.Drawing.Size(335, 85)
        Me.GroupBoxCodiceRitenutaEnasarco.TabIndex = 593
        Me.GroupBoxCodiceRitenutaEnasarco.TabStop = False
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.SystemColors.Control
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(54, 33)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(123, 15)
        Me.Label63.TabIndex = 338
        Me.Label63.Text = "Codice per Enasarco"
        '
        'CodiceCausalePagamentoEnasarco
        '
        Me.CodiceCausalePagamentoEnasarco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceCausalePagamentoEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCausalePagamentoEnasarco.FormattingEnabled = True
        Me.CodiceCausalePagamentoEnasarco.Items.AddRange(New Object() {"", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "L1", "M", "M1", "M2", "N", "O", "O1", "P", "Q", "R", "S", "T", "U", "V", "V1", "V2", "W", "X", "Y", "ZO"})
        Me.CodiceCausalePagamentoEnasarco.Location = New System.Drawing.Point(4, 29)
        Me.CodiceCausalePagamentoEnasarco.MaxLength = 2
        Me.CodiceCausalePagamentoEnasarco.Name = "CodiceCausalePagamentoEnasarco"
        Me.CodiceCausalePagamentoEnasarco.Size = New System.Drawing.Size(45, 23)
        Me.CodiceCausalePagamentoEnasarco.TabIndex = 337
        Me.CodiceCausalePagamentoEnasarco.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(54, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(166, 15)
        Me.Label8.TabIndex = 336
        Me.Label8.Text = "Codice per ritenuta d'acconto"
        '
        'InfoCausalePagamento
        '
        Me.InfoCausalePagamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoCausalePagamento.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.InfoCausalePagamento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InfoCausalePagamento.Image = CType(resources.GetObject("InfoCausalePagamento.Image"), System.Drawing.Image)
        Me.InfoCausalePagamento.Location = New System.Drawing.Point(313, 9)
        Me.InfoCausalePagamento.Name = "InfoCausalePagamento"
        Me.InfoCausalePagamento.Size = New System.Drawing.Size(16, 16)
        Me.InfoCausalePagamento.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InfoCausalePagamento.TabIndex = 333
        Me.InfoCausalePagamento.TabStop = False
        '
        'CodiceCausalePagamentoRitenuta
        '
        Me.CodiceCausalePagamentoRitenuta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceCausalePagamentoRitenuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCausalePagamentoRitenuta.FormattingEnabled = True
        Me.CodiceCausalePagamentoRitenuta.Items.AddRange(New Object() {"", "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "L1", "M", "M1", "M2", "N", "O", "O1", "P", "Q", "R", "S", "T", "U", "V", "V1", "V2", "W", "X", "Y", "ZO"})
        Me.CodiceCausalePagamentoRitenuta.Location = New System.Drawing.Point(4, 57)
        Me.CodiceCausalePagamentoRitenuta.MaxLength = 2
        Me.CodiceCausalePagamentoRitenuta.Name = "CodiceCausalePagamentoRitenuta"
        Me.CodiceCausalePagamentoRitenuta.Size = New System.Drawing.Size(45, 23)
        Me.CodiceCausalePagamentoRitenuta.TabIndex = 332
        Me.CodiceCausalePagamentoRitenuta.TabStop = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(3, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(329, 16)
        Me.Label9.TabIndex = 159
        Me.Label9.Text = "Codice causale del pagamento (modello CU)"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBoxDatiAccompagnatori)
        Me.TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(767, 445)
        Me.TabPage7.TabIndex = 8
        Me.TabPage7.Text = "Dati Accompagnatori"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBoxDatiAccompagnatori
        '
        Me.GroupBoxDatiAccompagnatori.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBoxDatiAccompagnatori.Controls.Add(Me.GroupBox25)
        Me.GroupBoxDatiAccompagnatori.Controls.Add(Me.GroupBox26)
        Me.GroupBoxDatiAccompagnatori.Controls.Add(Me.GroupBox27)
        Me.GroupBoxDatiAccompagnatori.Location = New System.Drawing.Point(3, 5)
        Me.GroupBoxDatiAccompagnatori.Name = "GroupBoxDatiAccompagnatori"
        Me.GroupBoxDatiAccompagnatori.Size = New System.Drawing.Size(631, 382)
        Me.GroupBoxDatiAccompagnatori.TabIndex = 335
        Me.GroupBoxDatiAccompagnatori.TabStop = False
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.IndiceVettore)
        Me.GroupBox25.Controls.Add(Me.CodiceVettore)
        Me.GroupBox25.Controls.Add(Me.NumeroIscrizioneAlboVettore)
        Me.GroupBox25.Controls.Add(Me.Label47)
        Me.GroupBox25.Controls.Add(Me.PartitaIvaVettore)
        Me.GroupBox25.Controls.Add(Me.ProvinciaVettore)
        Me.GroupBox25.Controls.Add(Me.ComuneVettore)
        Me.GroupBox25.Controls.Add(Me.Label48)
        Me.GroupBox25.Controls.Add(Me.CapVettore)
        Me.GroupBox25.Controls.Add(Me.Label38)
        Me.GroupBox25.Controls.Add(Me.IndirizzoVettore)
        Me.GroupBox25.Controls.Add(Me.Label50)
        Me.GroupBox25.Controls.Add(Me.RagioneSocialeVettore)
        Me.GroupBox25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox25.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox25.Location = New System.Drawing.Point(6, 170)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(409, 116)
        Me.GroupBox25.TabIndex = 11
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Vettore"
        '
        'IndiceVettore
        '
        Me.IndiceVettore.BackColor = System.Drawing.Color.Red
        Me.IndiceVettore.FormattingEnabled = True
        Me.IndiceVettore.Location = New System.Drawing.Point(13, 41)
        Me.IndiceVettore.Name = "IndiceVettore"
        Me.IndiceVettore.Size = New System.Drawing.Size(48, 23)
        Me.IndiceVettore.TabIndex = 45
        Me.IndiceVettore.TabStop = False
        Me.IndiceVettore.Visible = False
        '
        'CodiceVettore
        '
        Me.CodiceVettore.BackColor = System.Drawing.Color.White
        Me.CodiceVettore.Enabled = False
        Me.CodiceVettore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
