Partial Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_EsportazioneInvioXML))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        'AbilitaScontoNettoDaPagare
        '
        Me.AbilitaScontoNettoDaPagare.TabIndex = 247
        Me.AbilitaScontoNettoDaPagare.TabStop = False
        Me.AbilitaScontoNettoDaPagare.Text = "Sconto su " & Global.Microsoft.VisualBasic.ChrW(34) & "Netto da Pagare" & Global.Microsoft.VisualBasic.ChrW(34)
        Me.AbilitaScontoNettoDaPagare.UseVisualStyleBackColor = True
        '
        'IndiceAnagrafica
        '
        Me.IndiceAnagrafica.BackColor = System.Drawing.Color.Red
        Me.IndiceAnagrafica.FormattingEnabled = True
        Me.IndiceAnagrafica.Location = New System.Drawing.Point(327, 11)
        Me.IndiceAnagrafica.Name = "IndiceAnagrafica"
        Me.IndiceAnagrafica.Size = New System.Drawing.Size(48, 23)
        Me.IndiceAnagrafica.TabIndex = 3
        Me.IndiceAnagrafica.TabStop = False
        Me.IndiceAnagrafica.Visible = False
        '
        'GroupBoxIntestatario
        '
        Me.GroupBoxIntestatario.Controls.Add(Me.IndiceAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.Label3)
        Me.GroupBoxIntestatario.Controls.Add(Me.Nome)
        Me.GroupBoxIntestatario.Controls.Add(Me.UtentePrivato)
        Me.GroupBoxIntestatario.Controls.Add(Me.Cognome)
        Me.GroupBoxIntestatario.Controls.Add(Me.PubblicaAmministrazione)
        Me.GroupBoxIntestatario.Controls.Add(Me.AziendaPrivata)
        Me.GroupBoxIntestatario.Controls.Add(Me.Comune)
        Me.GroupBoxIntestatario.Controls.Add(Me.Provincia)
        Me.GroupBoxIntestatario.Controls.Add(Me.Stato)
        Me.GroupBoxIntestatario.Controls.Add(Me.Altro)
        Me.GroupBoxIntestatario.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBoxIntestatario.Controls.Add(Me.Cap)
        Me.GroupBoxIntestatario.Controls.Add(Me.PartitaIva)
        Me.GroupBoxIntestatario.Controls.Add(Me.CodiceUfficio)
        Me.GroupBoxIntestatario.Controls.Add(Me.PEC)
        Me.GroupBoxIntestatario.Controls.Add(Me.CodiceFiscale)
        Me.GroupBoxIntestatario.Controls.Add(Me.Indirizzo)
        Me.GroupBoxIntestatario.Controls.Add(Me.RagioneSociale)
        Me.GroupBoxIntestatario.Controls.Add(Me.GroupBoxDestinazione)
        Me.GroupBoxIntestatario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxIntestatario.Location = New System.Drawing.Point(6, 6)
        Me.GroupBoxIntestatario.Name = "GroupBoxIntestatario"
        Me.GroupBoxIntestatario.Size = New System.Drawing.Size(381, 292)
        Me.GroupBoxIntestatario.TabIndex = 574
        Me.GroupBoxIntestatario.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(4, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(374, 16)
        Me.Label3.TabIndex = 361
        Me.Label3.Text = "Cliente"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Nome
        '
        Me.Nome.BackColor = System.Drawing.SystemColors.Info
        Me.Nome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nome.Location = New System.Drawing.Point(179, 77)
        Me.Nome.MaxLength = 255
        Me.Nome.Multiline = True
        Me.Nome.Name = "Nome"
        Me.Nome.Size = New System.Drawing.Size(199, 23)
        Me.Nome.TabIndex = 2
        Me.Nome.TabStop = False
        '
        'UtentePrivato
        '
        Me.UtentePrivato.AutoSize = True
        Me.UtentePrivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UtentePrivato.Location = New System.Drawing.Point(174, 32)
        Me.UtentePrivato.Name = "UtentePrivato"
        Me.UtentePrivato.Size = New System.Drawing.Size(62, 19)
        Me.UtentePrivato.TabIndex = 360
        Me.UtentePrivato.Text = "Privato"
        Me.UtentePrivato.UseVisualStyleBackColor = True
        '
        'Cognome
        '
        Me.Cognome.BackColor = System.Drawing.SystemColors.Info
        Me.Cognome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cognome.Location = New System.Drawing.Point(3, 77)
        Me.Cognome.MaxLength = 255
        Me.Cognome.Multiline = True
        Me.Cognome.Name = "Cognome"
        Me.Cognome.Size = New System.Drawing.Size(175, 23)
        Me.Cognome.TabIndex = 1
        Me.Cognome.TabStop = False
        '
        'PubblicaAmministrazione
        '
        Me.PubblicaAmministrazione.AutoSize = True
        Me.PubblicaAmministrazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PubblicaAmministrazione.Location = New System.Drawing.Point(242, 31)
        Me.PubblicaAmministrazione.Name = "PubblicaAmministrazione"
        Me.PubblicaAmministrazione.Size = New System.Drawing.Size(107, 19)
        Me.PubblicaAmministrazione.TabIndex = 359
        Me.PubblicaAmministrazione.Text = "Pubblica Amm."
        Me.PubblicaAmministrazione.UseVisualStyleBackColor = True
        '
        'AziendaPrivata
        '
        Me.AziendaPrivata.AutoSize = True
        Me.AziendaPrivata.Checked = True
        Me.AziendaPrivata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AziendaPrivata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AziendaPrivata.Location = New System.Drawing.Point(103, 31)
        Me.AziendaPrivata.Name = "AziendaPrivata"
        Me.AziendaPrivata.Size = New System.Drawing.Size(70, 19)
        Me.AziendaPrivata.TabIndex = 358
        Me.AziendaPrivata.TabStop = True
        Me.AziendaPrivata.Text = "Azienda"
        Me.AziendaPrivata.UseVisualStyleBackColor = True
        '
        'Comune
        '
        Me.Comune.BackColor = System.Drawing.Color.White
        Me.Comune.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comune.Location = New System.Drawing.Point(46, 123)
        Me.Comune.MaxLength = 255
        Me.Comune.Name = "Comune"
        Me.Comune.Size = New System.Drawing.Size(220, 21)
        Me.Comune.TabIndex = 5
        '
        'Provincia
        '
        Me.Provincia.BackColor = System.Drawing.Color.White
        Me.Provincia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Provincia.Location = New System.Drawing.Point(267, 123)
        Me.Provincia.MaxLength = 255
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Size = New System.Drawing.Size(26, 21)
        Me.Provincia.TabIndex = 6
        Me.Provincia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Stato
        '
        Me.Stato.BackColor = System.Drawing.Color.White
        Me.Stato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stato.Location = New System.Drawing.Point(294, 123)
        Me.Stato.MaxLength = 255
        Me.Stato.Name = "Stato"
        Me.Stato.Size = New System.Drawing.Size(84, 21)
        Me.Stato.TabIndex = 7
        '
        'Altro
        '
        Me.Altro.BackColor = System.Drawing.Color.White
        Me.Altro.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Altro.Location = New System.Drawing.Point(199, 167)
        Me.Altro.MaxLength = 255
        Me.Altro.Name = "Altro"
        Me.Altro.Size = New System.Drawing.Size(179, 21)
        Me.Altro.TabIndex = 12
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.SystemColors.Info
        Me.CodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(3, 31)
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(99, 21)
        Me.CodiceAnagrafica.TabIndex = 0
        '
        'Cap
        '
        Me.Cap.BackColor = System.Drawing.Color.White
        Me.Cap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cap.Location = New System.Drawing.Point(3, 123)
        Me.Cap.MaxLength = 255
        Me.Cap.Name = "Cap"
        Me.Cap.Size = New System.Drawing.Size(42, 21)
        Me.Cap.TabIndex = 4
        Me.Cap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PartitaIva
        '
        Me.PartitaIva.BackColor = System.Drawing.Color.White
        Me.PartitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIva.Location = New System.Drawing.Point(3, 145)
        Me.PartitaIva.MaxLength = 255
        Me.PartitaIva.Name = "PartitaIva"
        Me.PartitaIva.Size = New System.Drawing.Size(138, 21)
        Me.PartitaIva.TabIndex = 8
        '
        'CodiceUfficio
        '
        Me.CodiceUfficio.BackColor = System.Drawing.Color.White
        Me.CodiceUfficio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceUfficio.Location = New System.Drawing.Point(294, 145)
        Me.CodiceUfficio.MaxLength = 7
        Me.CodiceUfficio.Name = "CodiceUfficio"
        Me.CodiceUfficio.Size = New System.Drawing.Size(84, 21)
        Me.CodiceUfficio.TabIndex = 10
        '
        'PEC
        '
        Me.PEC.BackColor = System.Drawing.Color.White
        Me.PEC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PEC.Location = New System.Drawing.Point(3, 167)
        Me.PEC.MaxLength = 255
        Me.PEC.Name = "PEC"
        Me.PEC.Size = New System.Drawing.Size(195, 21)
        Me.PEC.TabIndex = 11
        '
        'CodiceFiscale
        '
        Me.CodiceFiscale.BackColor = System.Drawing.Color.White
        Me.CodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFiscale.Location = New System.Drawing.Point(142, 145)
        Me.CodiceFiscale.MaxLength = 255
        Me.CodiceFiscale.Name = "CodiceFiscale"
        Me.CodiceFiscale.Size = New System.Drawing.Size(151, 21)
        Me.CodiceFiscale.TabIndex = 9
        '
        'Indirizzo
        '
        Me.Indirizzo.BackColor = System.Drawing.Color.White
        Me.Indirizzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indirizzo.Location = New System.Drawing.Point(3, 101)
        Me.Indirizzo.MaxLength = 255
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Size = New System.Drawing.Size(375, 21)
        Me.Indirizzo.TabIndex = 3
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.SystemColors.Info
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.ItemHeight = 15
        Me.RagioneSociale.Location = New System.Drawing.Point(3, 53)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(375, 23)
        Me.RagioneSociale.TabIndex = 1
        '
        'GroupBoxDestinazione
        '
        Me.GroupBoxDestinazione.Controls.Add(Me.CodiceDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.IndiceDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.RagioneSocialeDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.ProvinciaDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.ComuneDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.StatoDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.CapDestinazione)
        Me.GroupBoxDestinazione.Controls.Add(Me.IndirizzoDestinazione)
        Me.GroupBoxDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDestinazione.Location = New System.Drawing.Point(3, 187)
        Me.GroupBoxDestinazione.Name = "GroupBoxDestinazione"
        Me.GroupBoxDestinazione.Size = New System.Drawing.Size(375, 102)
        Me.GroupBoxDestinazione.TabIndex = 575
        Me.GroupBoxDestinazione.TabStop = False
        '
        'CodiceDestinazione
        '
        Me.CodiceDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceDestinazione.Enabled = False
        Me.CodiceDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDestinazione.Location = New System.Drawing.Point(3, 10)
        Me.CodiceDestinazione.Multiline = True
        Me.CodiceDestinazione.Name = "CodiceDestinazione"
        Me.CodiceDestinazione.ReadOnly = True
        Me.CodiceDestinazione.Size = New System.Drawing.Size(56, 23)
        Me.CodiceDestinazione.TabIndex = 363
        Me.CodiceDestinazione.TabStop = False
        '
        'IndiceDestinazione
        '
        Me.IndiceDestinazione.BackColor = System.Drawing.Color.Red
        Me.IndiceDestinazione.FormattingEnabled = True
        Me.IndiceDestinazione.Location = New System.Drawing.Point(164, 10)
        Me.IndiceDestinazione.Name = "IndiceDestinazione"
        Me.IndiceDestinazione.Size = New System.Drawing.Size(48, 23)
        Me.IndiceDestinazione.TabIndex = 179
        Me.IndiceDestinazione.TabStop = False
        Me.IndiceDestinazione.Visible = False
        '
        'RagioneSocialeDestinazione
        '
        Me.RagioneSocialeDestinazione.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RagioneSocialeDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeDestinazione.FormattingEnabled = True
        Me.RagioneSocialeDestinazione.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RagioneSocialeDestinazione.IntegralHeight = False
        Me.RagioneSocialeDestinazione.ItemHeight = 15
        Me.RagioneSocialeDestinazione.Location = New System.Drawing.Point(60, 10)
        Me.RagioneSocialeDestinazione.MaxLength = 255
        Me.RagioneSocialeDestinazione.Name = "RagioneSocialeDestinazione"
        Me.RagioneSocialeDestinazione.Size = New System.Drawing.Size(312, 23)
        Me.RagioneSocialeDestinazione.TabIndex = 23
        '
        'ProvinciaDestinazione
        '
        Me.ProvinciaDestinazione.BackColor = System.Drawing.Color.White
        Me.ProvinciaDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProvinciaDestinazione.Location = New System.Drawing.Point(339, 56)
        Me.ProvinciaDestinazione.MaxLength = 255
        Me.ProvinciaDestinazione.Name = "ProvinciaDestinazione"
        Me.ProvinciaDestinazione.Size = New System.Drawing.Size(33, 21)
        Me.ProvinciaDestinazione.TabIndex = 28
        Me.ProvinciaDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComuneDestinazione
        '
        Me.ComuneDestinazione.BackColor = System.Drawing.Color.White
        Me.ComuneDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneDestinazione.Location = New System.Drawing.Point(60, 56)
        Me.ComuneDestinazione.MaxLength = 60
        Me.ComuneDestinazione.Name = "ComuneDestinazione"
        Me.ComuneDestinazione.Size = New System.Drawing.Size(278, 21)
        Me.ComuneDestinazione.TabIndex = 27
        '
        'StatoDestinazione
        '
        Me.StatoDestinazione.BackColor = System.Drawing.Color.White
        Me.StatoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatoDestinazione.Location = New System.Drawing.Point(3, 78)
        Me.StatoDestinazione.MaxLength = 255
        Me.StatoDestinazione.Name = "StatoDestinazione"
        Me.StatoDestinazione.Size = New System.Drawing.Size(369, 21)
        Me.StatoDestinazione.TabIndex = 29
        '
        'CapDestinazione
        '
        Me.CapDestinazione.BackColor = System.Drawing.Color.White
        Me.CapDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapDestinazione.Location = New System.Drawing.Point(3, 56)
        Me.CapDestinazione.MaxLength = 255
        Me.CapDestinazione.Name = "CapDestinazione"
        Me.CapDestinazione.Size = New System.Drawing.Size(56, 21)
        Me.CapDestinazione.TabIndex = 26
        Me.CapDestinazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IndirizzoDestinazione
        '
        Me.IndirizzoDestinazione.BackColor = System.Drawing.Color.White
        Me.IndirizzoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoDestinazione.Location = New System.Drawing.Point(3, 34)
        Me.IndirizzoDestinazione.MaxLength = 60
        Me.IndirizzoDestinazione.Name = "IndirizzoDestinazione"
        Me.IndirizzoDestinazione.Size = New System.Drawing.Size(369, 21)
        Me.IndirizzoDestinazione.TabIndex = 25
        '
        'GrigliaIvaDocumento
        '
        Me.GrigliaIvaDocumento.AllowUserToAddRows = False
        Me.GrigliaIvaDocumento.AllowUserToDeleteRows = False
        Me.GrigliaIvaDocumento.AllowUserToResizeColumns = False
        Me.GrigliaIvaDocumento.AllowUserToResizeRows = False
        Me.GrigliaIvaDocumento.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaIvaDocumento.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrigliaIvaDocumento.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaIvaDocumento.ColumnHeadersHeight = 22
        Me.GrigliaIvaDocumento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaIvaDocumento.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaIvaDocumento.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaIvaDocumento.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaIvaDocumento.Location = New System.Drawing.Point(4, 10)
        Me.GrigliaIvaDocumento.Name = "GrigliaIvaDocumento"
        Me.GrigliaIvaDocumento.RowHeadersVisible = False
        Me.GrigliaIvaDocumento.RowTemplate.Height = 19
        Me.GrigliaIvaDocumento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaIvaDocumento.Size = New System.Drawing.Size(249, 104)
        Me.GrigliaIvaDocumento.TabIndex = 579
        Me.GrigliaIvaDocumento.TabStop = False
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.AbilitaRitenuta)
        Me.GroupBox35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox35.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox35.Location = New System.Drawing.Point(4, 117)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(230, 35)
        Me.GroupBox35.TabIndex = 583
        Me.GroupBox35.TabStop = False
        '
        'AbilitaRitenuta
        '
        Me.AbilitaRitenuta.AutoSize = True
        Me.AbilitaRitenuta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaRitenuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaRitenuta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaRitenuta.Location = New System.Drawing.Point(7, 12)
        Me.AbilitaRitenuta.Name = "AbilitaRitenuta"
        Me.AbilitaRitenuta.Size = New System.Drawing.Size(133, 19)
        Me.AbilitaRitenuta.TabIndex = 10
        Me.AbilitaRitenuta.TabStop = False
        Me.AbilitaRitenuta.Text = "Ritenuta d'Acconto"
        Me.AbilitaRitenuta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaRitenuta.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.GroupBoxRitenuta)
        Me.GroupBox11.Location = New System.Drawing.Point(4, 147)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(230, 84)
        Me.GroupBox11.TabIndex = 578
        Me.GroupBox11.TabStop = False
        '
        'GroupBoxRitenuta
        '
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
        '
        'PercentualeCalcoloRitenuta
        '
        Me.PercentualeCalcoloRitenuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercentualeCalcoloRitenuta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercentualeCalcoloRitenuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeCalcoloRitenuta.Location = New System.Drawing.Point(86, 7)
        Me.PercentualeCalcoloRitenuta.Name = "PercentualeCalcoloRitenuta"
        Me.PercentualeCalcoloRitenuta.Size = New System.Drawing.Size(29, 21)
        Me.PercentualeCalcoloRitenuta.TabIndex = 13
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
        Me.TotaleRitenuta.Size = New System.Drawing.Size(68, 21)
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
        Me.TotaleImponibileRitenuta.Size = New System.Drawing.Size(68, 21)
        Me.TotaleImponibileRitenuta.TabIndex = 11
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
        Me.PercentualeRitenuta.Size = New System.Drawing.Size(38, 21)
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
        Me.Label53.Location = New System.Drawing.Point(44, 10)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(41, 15)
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
        Me.Label56.Size = New System.Drawing.Size(43, 15)
        Me.Label56.TabIndex = 9
        Me.Label56.Text = "Totale:"
        '
        'Label81
        '
        Me.Label81.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label81.Location = New System.Drawing.Point(114, 10)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(37, 15)
        Me.Label81.TabIndex = 15
        Me.Label81.Text = "%  di:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TipoSottraiAggiungi)
        Me.GroupBox2.Controls.Add(Me.RitenutaSuSpese)
        Me.GroupBox2.Controls.Add(Me.CodicePagamentoAcconto)
        Me.GroupBox2.Controls.Add(Me.IvaBollo)
        Me.GroupBox2.Controls.Add(Me.IvaSpese)
        Me.GroupBox2.Controls.Add(Me.NumeroBollo)
        Me.GroupBox2.Controls.Add(Me.DescrizioneSpese)
        Me.GroupBox2.Controls.Add(Me.ImportoSpese)
        Me.GroupBox2.Controls.Add(Me.ImportoAcconto)
        Me.GroupBox2.Controls.Add(Me.ImportoSottraiAggiungi)
        Me.GroupBox2.Controls.Add(Me.ImportoBollo)
        Me.GroupBox2.Controls.Add(Me.DescrizioneAcconto)
        Me.GroupBox2.Controls.Add(Me.DescrizioneSottraiAggiungi)
        Me.GroupBox2.Controls.Add(Me.DescrizioneBollo)
        Me.GroupBox2.Controls.Add(Me.PagamentoAcconto)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(276, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(325, 114)
        Me.GroupBox2.TabIndex = 582
        Me.GroupBox2.TabStop = False
        '
        'TipoSottraiAggiungi
        '
        Me.TipoSottraiAggiungi.BackColor = System.Drawing.Color.White
        Me.TipoSottraiAggiungi.Cursor = System.Windows.Forms.Cursors.Default
        Me.TipoSottraiAggiungi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoSottraiAggiungi.FormattingEnabled = True
        Me.TipoSottraiAggiungi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TipoSottraiAggiungi.IntegralHeight = False
        Me.TipoSottraiAggiungi.ItemHeight = 15
        Me.TipoSottraiAggiungi.Location = New System.Drawing.Point(167, 86)
        Me.TipoSottraiAggiungi.MaxLength = 255
        Me.TipoSottraiAggiungi.Name = "TipoSottraiAggiungi"
        Me.TipoSottraiAggiungi.Size = New System.Drawing.Size(55, 23)
        Me.TipoSottraiAggiungi.TabIndex = 591
        '
        'RitenutaSuSpese
        '
        Me.RitenutaSuSpese.AutoSize = True
        Me.RitenutaSuSpese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RitenutaSuSpese.Enabled = False
        Me.RitenutaSuSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RitenutaSuSpese.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RitenutaSuSpese.Location = New System.Drawing.Point(306, 66)
        Me.RitenutaSuSpese.Name = "RitenutaSuSpese"
        Me.RitenutaSuSpese.Size = New System.Drawing.Size(15, 14)
        Me.RitenutaSuSpese.TabIndex = 201
        Me.RitenutaSuSpese.TabStop = False
        Me.RitenutaSuSpese.UseVisualStyleBackColor = True
        Me.RitenutaSuSpese.Visible = False
        '
        'CodicePagamentoAcconto
        '
        Me.CodicePagamentoAcconto.Enabled = False
        Me.CodicePagamentoAcconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePagamentoAcconto.Location = New System.Drawing.Point(185, 13)
        Me.CodicePagamentoAcconto.MaxLength = 255
        Me.CodicePagamentoAcconto.Name = "CodicePagamentoAcconto"
        Me.CodicePagamentoAcconto.ReadOnly = True
        Me.CodicePagamentoAcconto.Size = New System.Drawing.Size(27, 21)
        Me.CodicePagamentoAcconto.TabIndex = 179
        Me.CodicePagamentoAcconto.Visible = False
        '
        'IvaBollo
        '
        Me.IvaBollo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.IvaBollo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaBollo.FormattingEnabled = True
        Me.IvaBollo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.IvaBollo.ItemHeight = 15
        Me.IvaBollo.Location = New System.Drawing.Point(167, 37)
        Me.IvaBollo.MaxDropDownItems = 30
        Me.IvaBollo.MaxLength = 255
        Me.IvaBollo.Name = "IvaBollo"
        Me.IvaBollo.Size = New System.Drawing.Size(44, 23)
        Me.IvaBollo.TabIndex = 14
        Me.IvaBollo.TabStop = False
        Me.IvaBollo.Visible = False
        '
        'IvaSpese
        '
        Me.IvaSpese.BackColor = System.Drawing.Color.White
        Me.IvaSpese.Cursor = System.Windows.Forms.Cursors.Default
        Me.IvaSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaSpese.FormattingEnabled = True
        Me.IvaSpese.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.IvaSpese.IntegralHeight = False
        Me.IvaSpese.ItemHeight = 15
        Me.IvaSpese.Location = New System.Drawing.Point(167, 62)
        Me.IvaSpese.MaxLength = 255
        Me.IvaSpese.Name = "IvaSpese"
        Me.IvaSpese.Size = New System.Drawing.Size(55, 23)
        Me.IvaSpese.TabIndex = 7
        '
        'NumeroBollo
        '
        Me.NumeroBollo.BackColor = System.Drawing.Color.White
        Me.NumeroBollo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.NumeroBollo.Location = New System.Drawing.Point(98, 37)
        Me.NumeroBollo.MaxLength = 14
        Me.NumeroBollo.Multiline = True
        Me.NumeroBollo.Name = "NumeroBollo"
        Me.NumeroBollo.Size = New System.Drawing.Size(124, 23)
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
        Me.DescrizioneSpese.ItemHeight = 15
        Me.DescrizioneSpese.Location = New System.Drawing.Point(5, 62)
        Me.DescrizioneSpese.MaxLength = 255
        Me.DescrizioneSpese.Name = "DescrizioneSpese"
        Me.DescrizioneSpese.Size = New System.Drawing.Size(161, 23)
        Me.DescrizioneSpese.TabIndex = 6
        '
        'ImportoSpese
        '
        Me.ImportoSpese.BackColor = System.Drawing.Color.White
        Me.ImportoSpese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportoSpese.Location = New System.Drawing.Point(223, 62)
        Me.ImportoSpese.Multiline = True
        Me.ImportoSpese.Name = "ImportoSpese"
        Me.ImportoSpese.Size = New System.Drawing.Size(80, 23)
        Me.ImportoSpese.TabIndex = 8
        Me.ImportoSpese.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImportoAcconto
        '
        Me.ImportoAcconto.BackColor = System.Drawing.Color.White
        Me.ImportoAcconto.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ImportoAcconto.Location = New System.Drawing.Point(223, 12)
        Me.ImportoAcconto.Multiline = True
        Me.ImportoAcconto.Name = "ImportoAcconto"
        Me.ImportoAcconto.Size = New System.Drawing.Size(80, 23)
        Me.ImportoAcconto.TabIndex = 2
        Me.ImportoAcconto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImportoSottraiAggiungi
        '
        Me.ImportoSottraiAggiungi.BackColor = System.Drawing.Color.White
        Me.ImportoSottraiAggiungi.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ImportoSottraiAggiungi.Location = New System.Drawing.Point(223, 86)
        Me.ImportoSottraiAggiungi.Multiline = True
        Me.ImportoSottraiAggiungi.Name = "ImportoSottraiAggiungi"
        Me.ImportoSottraiAggiungi.Size = New System.Drawing.Size(80, 23)
        Me.ImportoSottraiAggiungi.TabIndex = 11
        Me.ImportoSottraiAggiungi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImportoBollo
        '
        Me.ImportoBollo.BackColor = System.Drawing.Color.White
        Me.ImportoBollo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ImportoBollo.Location = New System.Drawing.Point(223, 37)
        Me.ImportoBollo.Multiline = True
        Me.ImportoBollo.Name = "ImportoBollo"
        Me.ImportoBollo.Size = New System.Drawing.Size(80, 23)
        Me.ImportoBollo.TabIndex = 5
        Me.ImportoBollo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DescrizioneAcconto
        '
        Me.DescrizioneAcconto.BackColor = System.Drawing.Color.White
        Me.DescrizioneAcconto.Cursor = System.Windows.Forms.Cursors.Default
        Me.DescrizioneAcconto.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.DescrizioneAcconto.FormattingEnabled = True
        Me.DescrizioneAcconto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescrizioneAcconto.IntegralHeight = False
        Me.DescrizioneAcconto.ItemHeight = 15
        Me.DescrizioneAcconto.Location = New System.Drawing.Point(5, 12)
        Me.DescrizioneAcconto.MaxLength = 255
        Me.DescrizioneAcconto.Name = "DescrizioneAcconto"
        Me.DescrizioneAcconto.Size = New System.Drawing.Size(92, 23)
        Me.DescrizioneAcconto.TabIndex = 0
        '
        'DescrizioneSottraiAggiungi
        '
        Me.DescrizioneSottraiAggiungi.BackColor = System.Drawing.Color.White
        Me.DescrizioneSottraiAggiungi.Cursor = System.Windows.Forms.Cursors.Default
        Me.DescrizioneSottraiAggiungi.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.DescrizioneSottraiAggiungi.FormattingEnabled = True
        Me.DescrizioneSottraiAggiungi.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescrizioneSottraiAggiungi.IntegralHeight = False
        Me.DescrizioneSottraiAggiungi.ItemHeight = 15
        Me.DescrizioneSottraiAggiungi.Location = New System.Drawing.Point(5, 86)
        Me.DescrizioneSottraiAggiungi.MaxLength = 255
        Me.DescrizioneSottraiAggiungi.Name = "DescrizioneSottraiAggiungi"
        Me.DescrizioneSottraiAggiungi.Size = New System.Drawing.Size(161, 23)
        Me.DescrizioneSottraiAggiungi.TabIndex = 9
        '
        'DescrizioneBollo
        '
        Me.DescrizioneBollo.BackColor = System.Drawing.Color.White
        Me.DescrizioneBollo.Cursor = System.Windows.Forms.Cursors.Default
        Me.DescrizioneBollo.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.DescrizioneBollo.FormattingEnabled = True
        Me.DescrizioneBollo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescrizioneBollo.IntegralHeight = False
        Me.DescrizioneBollo.ItemHeight = 15
        Me.DescrizioneBollo.Location = New System.Drawing.Point(5, 37)
        Me.DescrizioneBollo.MaxLength = 255
        Me.DescrizioneBollo.Name = "DescrizioneBollo"
        Me.DescrizioneBollo.Size = New System.Drawing.Size(92, 23)
        Me.DescrizioneBollo.TabIndex = 3
        '
        'PagamentoAcconto
        '
        Me.PagamentoAcconto.BackColor = System.Drawing.Color.White
        Me.PagamentoAcconto.Cursor = System.Windows.Forms.Cursors.Default
        Me.PagamentoAcconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PagamentoAcconto.FormattingEnabled = True
        Me.PagamentoAcconto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PagamentoAcconto.IntegralHeight = False
        Me.PagamentoAcconto.ItemHeight = 15
        Me.PagamentoAcconto.Location = New System.Drawing.Point(98, 12)
        Me.PagamentoAcconto.MaxLength = 255
        Me.PagamentoAcconto.Name = "PagamentoAcconto"
        Me.PagamentoAcconto.Size = New System.Drawing.Size(124, 23)
        Me.PagamentoAcconto.TabIndex = 592
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.DataRiferimentoEnasarco)
        Me.GroupBox37.Controls.Add(Me.InfoEnasarco)
        Me.GroupBox37.Controls.Add(Me.AbilitaEnasarco)
        Me.GroupBox37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox37.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox37.Location = New System.Drawing.Point(239, 117)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(230, 35)
        Me.GroupBox37.TabIndex = 586
        Me.GroupBox37.TabStop = False
        '
        'DataRiferimentoEnasarco
        '
        Me.DataRiferimentoEnasarco.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataRiferimentoEnasarco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataRiferimentoEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataRiferimentoEnasarco.ForeColor = System.Drawing.Color.Black
        Me.DataRiferimentoEnasarco.Location = New System.Drawing.Point(154, 10)
        Me.DataRiferimentoEnasarco.Name = "DataRiferimentoEnasarco"
        Me.DataRiferimentoEnasarco.ReadOnly = True
        Me.DataRiferimentoEnasarco.Size = New System.Drawing.Size(73, 21)
        Me.DataRiferimentoEnasarco.TabIndex = 245
        Me.DataRiferimentoEnasarco.TabStop = False
        Me.DataRiferimentoEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'InfoEnasarco
        '
        Me.InfoEnasarco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoEnasarco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InfoEnasarco.Image = CType(resources.GetObject("InfoEnasarco.Image"), System.Drawing.Image)
        Me.InfoEnasarco.Location = New System.Drawing.Point(209, 12)
        Me.InfoEnasarco.Name = "InfoEnasarco"
        Me.InfoEnasarco.Size = New System.Drawing.Size(16, 16)
        Me.InfoEnasarco.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InfoEnasarco.TabIndex = 244
        Me.InfoEnasarco.TabStop = False
        '
        'AbilitaEnasarco
        '
        Me.AbilitaEnasarco.AutoSize = True
        Me.AbilitaEnasarco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaEnasarco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AbilitaEnasarco.Location = New System.Drawing.Point(7, 12)
        Me.AbilitaEnasarco.Name = "AbilitaEnasarco"
        Me.AbilitaEnasarco.Size = New System.Drawing.Size(80, 19)
        Me.AbilitaEnasarco.TabIndex = 10
        Me.AbilitaEnasarco.TabStop = False
        Me.AbilitaEnasarco.Text = "Enasarco"
        Me.AbilitaEnasarco.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaEnasarco.UseVisualStyleBackColor = True
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.GroupBoxEnasarco)
        Me.GroupBox38.Location = New System.Drawing.Point(239, 147)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(230, 84)
        Me.GroupBox38.TabIndex = 585
        Me.GroupBox38.TabStop = False
        '
        'GroupBoxEnasarco
        '
        Me.GroupBoxEnasarco.Controls.Add(Me.PercentualeCalcoloEnasarco)
        Me.GroupBoxEnasarco.Controls.Add(Me.TotaleEnasarco)
        Me.GroupBoxEnasarco.Controls.Add(Me.TotaleImponibileEnasarco)
        Me.GroupBoxEnasarco.Controls.Add(Me.PercentualeEnasarco)
        Me.GroupBoxEnasarco.Controls.Add(Me.Label45)
        Me.GroupBoxEnasarco.Controls.Add(Me.Label46)
        Me.GroupBoxEnasarco.Controls.Add(Me.Label54)
        Me.GroupBoxEnasarco.Font = New System.Drawing.Font("Microsoft Sans Serif", 3.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxEnasarco.Location = New System.Drawing.Point(4, 7)
        Me.GroupBoxEnasarco.Name = "GroupBoxEnasarco"
        Me.GroupBoxEnasarco.Size = New System.Drawing.Size(222, 56)
        Me.GroupBoxEnasarco.TabIndex = 199
        Me.GroupBoxEnasarco.TabStop = False
        '
        'PercentualeCalcoloEnasarco
        '
        Me.PercentualeCalcoloEnasarco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercentualeCalcoloEnasarco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercentualeCalcoloEnasarco.Enabled = False
        Me.PercentualeCalcoloEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeCalcoloEnasarco.Location = New System.Drawing.Point(86, 7)
        Me.PercentualeCalcoloEnasarco.Name = "PercentualeCalcoloEnasarco"
        Me.PercentualeCalcoloEnasarco.Size = New System.Drawing.Size(29, 21)
        Me.PercentualeCalcoloEnasarco.TabIndex = 13
        Me.PercentualeCalcoloEnasarco.TabStop = False
        Me.PercentualeCalcoloEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TotaleEnasarco
        '
        Me.TotaleEnasarco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleEnasarco.BackColor = System.Drawing.Color.White
        Me.TotaleEnasarco.Cursor = System.Windows.Forms.Cursors.Default
        Me.TotaleEnasarco.Enabled = False
        Me.TotaleEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleEnasarco.Location = New System.Drawing.Point(150, 30)
        Me.TotaleEnasarco.Name = "TotaleEnasarco"
        Me.TotaleEnasarco.ReadOnly = True
        Me.TotaleEnasarco.Size = New System.Drawing.Size(68, 21)
        Me.TotaleEnasarco.TabIndex = 8
        Me.TotaleEnasarco.TabStop = False
        Me.TotaleEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleImponibileEnasarco
        '
        Me.TotaleImponibileEnasarco.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TotaleImponibileEnasarco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TotaleImponibileEnasarco.Enabled = False
        Me.TotaleImponibileEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleImponibileEnasarco.Location = New System.Drawing.Point(150, 7)
        Me.TotaleImponibileEnasarco.Name = "TotaleImponibileEnasarco"
        Me.TotaleImponibileEnasarco.ReadOnly = True
        Me.TotaleImponibileEnasarco.Size = New System.Drawing.Size(68, 21)
        Me.TotaleImponibileEnasarco.TabIndex = 11
        Me.TotaleImponibileEnasarco.TabStop = False
        Me.TotaleImponibileEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PercentualeEnasarco
        '
        Me.PercentualeEnasarco.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PercentualeEnasarco.Enabled = False
        Me.PercentualeEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentualeEnasarco.Location = New System.Drawing.Point(4, 7)
        Me.PercentualeEnasarco.Name = "PercentualeEnasarco"
        Me.PercentualeEnasarco.Size = New System.Drawing.Size(38, 21)
        Me.PercentualeEnasarco.TabIndex = 6
        Me.PercentualeEnasarco.TabStop = False
        Me.PercentualeEnasarco.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(44, 10)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 15)
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "%  sul"
        '
        'Label46
        '
        Me.Label46.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(107, 33)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(43, 15)
        Me.Label46.TabIndex = 9
        Me.Label46.Text = "Totale:"
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(114, 10)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(37, 15)
        Me.Label54.TabIndex = 15
        Me.Label54.Text = "%  di:"
        '
        'SplitPayment
        '
        Me.SplitPayment.AutoSize = True
        Me.SplitPayment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SplitPayment.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SplitPayment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SplitPayment.Location = New System.Drawing.Point(6, 199)
        Me.SplitPayment.Name = "SplitPayment"
        Me.SplitPayment.Size = New System.Drawing.Size(116, 19)
        Me.SplitPayment.TabIndex = 200
        Me.SplitPayment.TabStop = False
        Me.SplitPayment.Text = """Split Payment"""
        Me.SplitPayment.UseVisualStyleBackColor = True
        '
        'GroupBoxStatoInvioFE
        '
        Me.GroupBoxStatoInvioFE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxStatoInvioFE.BackColor = System.Drawing.Color.Transparent
        Me.GroupBoxStatoInvioFE.Controls.Add(Me.LabelProgressivoInvioFEInviato)
        Me.GroupBoxStatoInvioFE.Controls.Add(Me.LabelProgressivoFE)
        Me.GroupBoxStatoInvioFE.Controls.Add(Me.LabelStatoFE)
        Me.GroupBoxStatoInvioFE.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxStatoInvioFE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxStatoInvioFE.Location = New System.Drawing.Point(157, 136)
        Me.GroupBoxStatoInvioFE.Name = "GroupBoxStatoInvioFE"
        Me.GroupBoxStatoInvioFE.Size = New System.Drawing.Size(293, 41)
        Me.GroupBoxStatoInvioFE.TabIndex = 322
    End Sub


End Class
