<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_DatiAziendaliFE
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_DatiAziendaliFE))
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar
        Me.LabelMenuTitolo = New System.Windows.Forms.Label
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem
        Me.Salva = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.PersonaFisicaRappresentanteFiscale = New System.Windows.Forms.RadioButton
        Me.PersonaGiuridicaRappresentanteFiscale = New System.Windows.Forms.RadioButton
        Me.Label29 = New System.Windows.Forms.Label
        Me.IDPaeseRappresentanteFiscale = New System.Windows.Forms.TextBox
        Me.CognomeRappresentanteFiscale = New System.Windows.Forms.TextBox
        Me.NomeRappresentanteFiscale = New System.Windows.Forms.TextBox
        Me.IDCodiceRappresentanteFiscale = New System.Windows.Forms.TextBox
        Me.DenominazioneRappresentanteFiscale = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.ComuneCedente = New System.Windows.Forms.TextBox
        Me.NazioneCedente = New System.Windows.Forms.TextBox
        Me.CapCedente = New System.Windows.Forms.TextBox
        Me.IndirizzoCedente = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.RiferimentoAmministrazione = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.RegimeFiscaleCedente = New System.Windows.Forms.ComboBox
        Me.IDPaeseCedente = New System.Windows.Forms.TextBox
        Me.CognomeCedente = New System.Windows.Forms.TextBox
        Me.PersonaFisica = New System.Windows.Forms.RadioButton
        Me.NomeCedente = New System.Windows.Forms.TextBox
        Me.PersonaGiuridica = New System.Windows.Forms.RadioButton
        Me.IDCodiceCedente = New System.Windows.Forms.TextBox
        Me.DenominazioneCedente = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Art73 = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.InfoStabile = New System.Windows.Forms.PictureBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComuneStabileOrganizzazione = New System.Windows.Forms.TextBox
        Me.NazioneStabileOrganizzazione = New System.Windows.Forms.TextBox
        Me.CapStabileOrganizzazione = New System.Windows.Forms.TextBox
        Me.IndirizzoStabileOrganizzazione = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.InLiquidazione = New System.Windows.Forms.CheckBox
        Me.SocioUnico = New System.Windows.Forms.CheckBox
        Me.CapitaleSociale = New System.Windows.Forms.TextBox
        Me.NumeroREA = New System.Windows.Forms.TextBox
        Me.Ufficio = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBoxCodiceRitenutaEnasarco = New System.Windows.Forms.GroupBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.CodiceCausalePagamentoEnasarco = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.InfoCausalePagamento = New System.Windows.Forms.PictureBox
        Me.CodiceCausalePagamentoRitenuta = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Email = New System.Windows.Forms.TextBox
        Me.Telefono = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.InfoStabile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBoxCodiceRitenutaEnasarco.SuspendLayout()
        CType(Me.InfoCausalePagamento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(778, 6)
        Me.ProgressBarMenu.TabIndex = 305
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(348, 4)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(365, 43)
        Me.LabelMenuTitolo.TabIndex = 304
        Me.LabelMenuTitolo.Text = "» dati aziendali FE ..."
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Salva})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(776, 50)
        Me.MenuStrip2.TabIndex = 303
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
        'Salva
        '
        Me.Salva.AutoSize = False
        Me.Salva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Salva.ForeColor = System.Drawing.Color.Black
        Me.Salva.Image = CType(resources.GetObject("Salva.Image"), System.Drawing.Image)
        Me.Salva.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Salva.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Salva.Name = "Salva"
        Me.Salva.Size = New System.Drawing.Size(90, 50)
        Me.Salva.Text = "Salva Dati ..."
        Me.Salva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Salva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label33)
        Me.GroupBox9.Controls.Add(Me.Label32)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.PersonaFisicaRappresentanteFiscale)
        Me.GroupBox9.Controls.Add(Me.PersonaGiuridicaRappresentanteFiscale)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.IDPaeseRappresentanteFiscale)
        Me.GroupBox9.Controls.Add(Me.CognomeRappresentanteFiscale)
        Me.GroupBox9.Controls.Add(Me.NomeRappresentanteFiscale)
        Me.GroupBox9.Controls.Add(Me.IDCodiceRappresentanteFiscale)
        Me.GroupBox9.Controls.Add(Me.DenominazioneRappresentanteFiscale)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(493, 54)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(277, 224)
        Me.GroupBox9.TabIndex = 5
        Me.GroupBox9.TabStop = False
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
        'Label30
        '
        Me.Label30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DarkGray
        Me.Label30.Location = New System.Drawing.Point(5, 51)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(268, 16)
        Me.Label30.TabIndex = 338
        Me.Label30.Text = "ID Paese / Codice"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Gray
        Me.Label27.Location = New System.Drawing.Point(2, 9)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(273, 16)
        Me.Label27.TabIndex = 337
        Me.Label27.Text = "Rappresentente Legale"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(144, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(10, 15)
        Me.Label31.TabIndex = 165
        Me.Label31.Text = "/"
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
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Gray
        Me.Label29.Location = New System.Drawing.Point(4, 177)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(268, 42)
        Me.Label29.TabIndex = 161
        Me.Label29.Text = "(obbligatori se il cedente/prestatore si avvale di un rappresentante fiscale in I" & _
            "talia, ai sensi del DPR 633 del 1972 e successive modifiche ed integrazioni)"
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
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label23)
        Me.GroupBox6.Controls.Add(Me.Label53)
        Me.GroupBox6.Controls.Add(Me.ComuneCedente)
        Me.GroupBox6.Controls.Add(Me.NazioneCedente)
        Me.GroupBox6.Controls.Add(Me.CapCedente)
        Me.GroupBox6.Controls.Add(Me.IndirizzoCedente)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(5, 317)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(482, 77)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        '
        'Label23
        '
        Me.Label23.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Location = New System.Drawing.Point(2, 9)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(478, 16)
        Me.Label23.TabIndex = 336
        Me.Label23.Text = "Sede"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.White
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(4, 52)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(111, 15)
        Me.Label53.TabIndex = 335
        Me.Label53.Text = "Cap / Comune / N.:"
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
        Me.NazioneCedente.Enabled = False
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
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label52)
        Me.GroupBox5.Controls.Add(Me.RiferimentoAmministrazione)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.RegimeFiscaleCedente)
        Me.GroupBox5.Controls.Add(Me.IDPaeseCedente)
        Me.GroupBox5.Controls.Add(Me.CognomeCedente)
        Me.GroupBox5.Controls.Add(Me.PersonaFisica)
        Me.GroupBox5.Controls.Add(Me.NomeCedente)
        Me.GroupBox5.Controls.Add(Me.PersonaGiuridica)
        Me.GroupBox5.Controls.Add(Me.IDCodiceCedente)
        Me.GroupBox5.Controls.Add(Me.DenominazioneCedente)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(5, 54)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(482, 192)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        '
        'Label52
        '
        Me.Label52.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Gray
        Me.Label52.Location = New System.Drawing.Point(2, 9)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(477, 16)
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
        Me.RegimeFiscaleCedente.Items.AddRange(New Object() {"RF01 - Ordinario", "RF02 - Contribuenti minimi (art.1, c.96-117, L. 244/07)", "RF04 - Agricoltura e attività connesse e pesca (artt.34 e 34-bis, DPR 633/72)", "RF05 - Vendita sali e tabacchi (art.74, c.1, DPR. 633/72)", "RF06 - Commercio fiammiferi (art.74, c.1, DPR 633/72)", "RF07 - Editoria (art.74, c.1, DPR 633/72)", "RF08 - Gestione servizi telefonia pubblica (art.74, c.1, DPR 633/72)", "RF09 - Rivendita documenti di trasporto pubblico e di sosta (art.74, c.1, DPR 633/72" & _
                    ")", "RF10 - Intrattenimenti, giochi e altre attività di cui alla tariffa allegata al DPR 640/72 (art.74, c.6, DPR 633/72)", "RF11 - Agenzie viaggi e turismo (art.74-ter, DPR 633/72)", "RF12 - Agriturismo (art.5, c.2, L. 413/91)", "RF13 - Vendite a domicilio (art.25-bis, c.6, DPR 600/73)", "RF14 - Rivendita beni usati, oggetti d’arte, d’antiquariato o da collezione (art.36, DL 41/95)", "RF15 - Agenzie di vendite all’asta di oggetti d’arte, antiquariato o da collezione (" & _
                    "art.40-bis, DL 41/95)", "RF16 - IVA per cassa P.A. (art.6, c.5, DPR 633/72)", "RF17 - IVA per cassa soggetti con vol. d’affari inferiore ad euro 200.000 (art.7, " & _
                    "DL 185/2008)", "RF18 - Altro", "RF19 - Regime forfettario (art.1, c.54-89, L. 190/2014)"})
        Me.RegimeFiscaleCedente.Location = New System.Drawing.Point(117, 51)
        Me.RegimeFiscaleCedente.Name = "RegimeFiscaleCedente"
        Me.RegimeFiscaleCedente.Size = New System.Drawing.Size(360, 23)
        Me.RegimeFiscaleCedente.TabIndex = 158
        Me.RegimeFiscaleCedente.TabStop = False
        '
        'IDPaeseCedente
        '
        Me.IDPaeseCedente.BackColor = System.Drawing.SystemColors.Info
        Me.IDPaeseCedente.Enabled = False
        Me.IDPaeseCedente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDPaeseCedente.Location = New System.Drawing.Point(117, 76)
        Me.IDPaeseCedente.MaxLength = 2
        Me.IDPaeseCedente.Name = "IDPaeseCedente"
        Me.IDPaeseCedente.ReadOnly = True
        Me.IDPaeseCedente.Size = New System.Drawing.Size(55, 21)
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
        Me.IDCodiceCedente.Enabled = False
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
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(13, 101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 15)
        Me.Label10.TabIndex = 153
        Me.Label10.Text = "Ragione Sociale:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(70, 123)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 15)
        Me.Label11.TabIndex = 154
        Me.Label11.Text = "Nome:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(49, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 15)
        Me.Label12.TabIndex = 155
        Me.Label12.Text = "Cognome:"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label45)
        Me.GroupBox14.Controls.Add(Me.Art73)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox14.Location = New System.Drawing.Point(493, 492)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(277, 63)
        Me.GroupBox14.TabIndex = 263
        Me.GroupBox14.TabStop = False
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Gray
        Me.Label45.Location = New System.Drawing.Point(6, 29)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(269, 28)
        Me.Label45.TabIndex = 160
        Me.Label45.Text = "il cedente può emettere documenti con lo stesso numero nello stesso anno"
        '
        'Art73
        '
        Me.Art73.AutoSize = True
        Me.Art73.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Art73.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Art73.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Art73.ForeColor = System.Drawing.Color.Gray
        Me.Art73.Location = New System.Drawing.Point(186, 11)
        Me.Art73.Name = "Art73"
        Me.Art73.Size = New System.Drawing.Size(87, 19)
        Me.Art73.TabIndex = 0
        Me.Art73.TabStop = False
        Me.Art73.Text = "Articolo 73"
        Me.Art73.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.InfoStabile)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.ComuneStabileOrganizzazione)
        Me.GroupBox7.Controls.Add(Me.NazioneStabileOrganizzazione)
        Me.GroupBox7.Controls.Add(Me.CapStabileOrganizzazione)
        Me.GroupBox7.Controls.Add(Me.IndirizzoStabileOrganizzazione)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(5, 390)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(482, 77)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        '
        'InfoStabile
        '
        Me.InfoStabile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoStabile.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.InfoStabile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InfoStabile.Image = CType(resources.GetObject("InfoStabile.Image"), System.Drawing.Image)
        Me.InfoStabile.Location = New System.Drawing.Point(462, 10)
        Me.InfoStabile.Name = "InfoStabile"
        Me.InfoStabile.Size = New System.Drawing.Size(14, 14)
        Me.InfoStabile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.InfoStabile.TabIndex = 338
        Me.InfoStabile.TabStop = False
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Gray
        Me.Label20.Location = New System.Drawing.Point(2, 9)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(478, 16)
        Me.Label20.TabIndex = 337
        Me.Label20.Text = "Stabile Organizzazione"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(1, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(111, 15)
        Me.Label19.TabIndex = 336
        Me.Label19.Text = "Cap / Comune / N.:"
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
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(58, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 15)
        Me.Label18.TabIndex = 153
        Me.Label18.Text = "Indirizzo:"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.InLiquidazione)
        Me.GroupBox8.Controls.Add(Me.SocioUnico)
        Me.GroupBox8.Controls.Add(Me.CapitaleSociale)
        Me.GroupBox8.Controls.Add(Me.NumeroREA)
        Me.GroupBox8.Controls.Add(Me.Ufficio)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(5, 464)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(482, 91)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Gray
        Me.Label28.Location = New System.Drawing.Point(2, 73)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(473, 14)
        Me.Label28.TabIndex = 160
        Me.Label28.Text = "obbligatori se società soggette al vincolo dell'iscrizione ai sensi dell'art. 2250" & _
            " del codice civile"
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Location = New System.Drawing.Point(2, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(478, 16)
        Me.Label24.TabIndex = 338
        Me.Label24.Text = "Iscrizione REA"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(19, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(94, 15)
        Me.Label21.TabIndex = 153
        Me.Label21.Text = "Ufficio / N° REA:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(13, 53)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 15)
        Me.Label26.TabIndex = 155
        Me.Label26.Text = "Capitale Sociale:"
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
        Me.GroupBoxCodiceRitenutaEnasarco.Location = New System.Drawing.Point(493, 275)
        Me.GroupBoxCodiceRitenutaEnasarco.Name = "GroupBoxCodiceRitenutaEnasarco"
        Me.GroupBoxCodiceRitenutaEnasarco.Size = New System.Drawing.Size(277, 84)
        Me.GroupBoxCodiceRitenutaEnasarco.TabIndex = 6
        Me.GroupBoxCodiceRitenutaEnasarco.TabStop = False
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.White
        Me.Label63.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(54, 59)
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
        Me.CodiceCausalePagamentoEnasarco.Location = New System.Drawing.Point(4, 55)
        Me.CodiceCausalePagamentoEnasarco.MaxLength = 2
        Me.CodiceCausalePagamentoEnasarco.Name = "CodiceCausalePagamentoEnasarco"
        Me.CodiceCausalePagamentoEnasarco.Size = New System.Drawing.Size(45, 23)
        Me.CodiceCausalePagamentoEnasarco.TabIndex = 337
        Me.CodiceCausalePagamentoEnasarco.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(54, 34)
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
        Me.InfoCausalePagamento.Location = New System.Drawing.Point(255, 9)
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
        Me.CodiceCausalePagamentoRitenuta.Location = New System.Drawing.Point(4, 30)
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
        Me.Label9.Location = New System.Drawing.Point(2, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(273, 16)
        Me.Label9.TabIndex = 159
        Me.Label9.Text = "Codice causali Ritenuta / Enasarco"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Email)
        Me.GroupBox1.Controls.Add(Me.Telefono)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 243)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(482, 77)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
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
        Me.Label1.Size = New System.Drawing.Size(478, 16)
        Me.Label1.TabIndex = 336
        Me.Label1.Text = "Contatti"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(71, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 15)
        Me.Label2.TabIndex = 335
        Me.Label2.Text = "Email:"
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(56, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 15)
        Me.Label3.TabIndex = 153
        Me.Label3.Text = "Telefono:"
        '
        'F_DatiAziendaliFE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(776, 559)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBoxCodiceRitenutaEnasarco)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox8)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(792, 598)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(792, 598)
        Me.Name = "F_DatiAziendaliFE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dati Aziendali FE"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.InfoStabile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBoxCodiceRitenutaEnasarco.ResumeLayout(False)
        Me.GroupBoxCodiceRitenutaEnasarco.PerformLayout()
        CType(Me.InfoCausalePagamento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Salva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents PersonaFisicaRappresentanteFiscale As System.Windows.Forms.RadioButton
    Friend WithEvents PersonaGiuridicaRappresentanteFiscale As System.Windows.Forms.RadioButton
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents IDPaeseRappresentanteFiscale As System.Windows.Forms.TextBox
    Friend WithEvents CognomeRappresentanteFiscale As System.Windows.Forms.TextBox
    Friend WithEvents NomeRappresentanteFiscale As System.Windows.Forms.TextBox
    Friend WithEvents IDCodiceRappresentanteFiscale As System.Windows.Forms.TextBox
    Friend WithEvents DenominazioneRappresentanteFiscale As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents ComuneCedente As System.Windows.Forms.TextBox
    Friend WithEvents NazioneCedente As System.Windows.Forms.TextBox
    Friend WithEvents CapCedente As System.Windows.Forms.TextBox
    Friend WithEvents IndirizzoCedente As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents RiferimentoAmministrazione As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents RegimeFiscaleCedente As System.Windows.Forms.ComboBox
    Friend WithEvents IDPaeseCedente As System.Windows.Forms.TextBox
    Friend WithEvents CognomeCedente As System.Windows.Forms.TextBox
    Friend WithEvents PersonaFisica As System.Windows.Forms.RadioButton
    Friend WithEvents NomeCedente As System.Windows.Forms.TextBox
    Friend WithEvents PersonaGiuridica As System.Windows.Forms.RadioButton
    Friend WithEvents IDCodiceCedente As System.Windows.Forms.TextBox
    Friend WithEvents DenominazioneCedente As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Art73 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents InfoStabile As System.Windows.Forms.PictureBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComuneStabileOrganizzazione As System.Windows.Forms.TextBox
    Friend WithEvents NazioneStabileOrganizzazione As System.Windows.Forms.TextBox
    Friend WithEvents CapStabileOrganizzazione As System.Windows.Forms.TextBox
    Friend WithEvents IndirizzoStabileOrganizzazione As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents InLiquidazione As System.Windows.Forms.CheckBox
    Friend WithEvents SocioUnico As System.Windows.Forms.CheckBox
    Friend WithEvents CapitaleSociale As System.Windows.Forms.TextBox
    Friend WithEvents NumeroREA As System.Windows.Forms.TextBox
    Friend WithEvents Ufficio As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCodiceRitenutaEnasarco As System.Windows.Forms.GroupBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents CodiceCausalePagamentoEnasarco As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents InfoCausalePagamento As System.Windows.Forms.PictureBox
    Friend WithEvents CodiceCausalePagamentoRitenuta As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Email As System.Windows.Forms.TextBox
    Friend WithEvents Telefono As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
