Partial Class F_TabellaPagamenti
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_TabellaPagamenti))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ImpostaDocumentoComePagato = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TipoBonificoBancario = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CodicePerFatturaPA = New System.Windows.Forms.ComboBox()
        Me.TipoRiba = New System.Windows.Forms.CheckBox()
        Me.Descrizione = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Attivo = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Codice = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GiorniPosticipaDicembre = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.RateDiDicembre = New System.Windows.Forms.ComboBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GiorniPosticipaAgosto = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.RateDiAgosto = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.DecorrenzaPrimaRataPiuGiorni = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumeroRate = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.DecorrenzaPrimaRata = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.MesiPrimaRataPiuGiorni = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.MesiPrimaRata = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MesiTraRatePiuGiorni = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.MesiTraRate = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.RipartizioneIva = New System.Windows.Forms.ComboBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Conto = New System.Windows.Forms.ComboBox()
        Me.GroupBoxSpeseIncasso = New System.Windows.Forms.GroupBox()
        Me.ResetCampiSpeseIncasso = New System.Windows.Forms.Button()
        Me.LabelCodiceIvaSpeseIncasso = New System.Windows.Forms.Label()
        Me.CodiceIvaSpeseIncasso = New System.Windows.Forms.ComboBox()
        Me.LabelImportoSpeseIncasso = New System.Windows.Forms.Label()
        Me.LabelDescrizioneSpeseIncasso = New System.Windows.Forms.Label()
        Me.ImportoSpeseIncasso = New System.Windows.Forms.TextBox()
        Me.DescrizioneSpeseIncasso = New System.Windows.Forms.TextBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.IndicePagamento = New System.Windows.Forms.TextBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CalcolaEsempio = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ImponibileTXT = New System.Windows.Forms.TextBox()
        Me.TotaleImportoTXT = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DataEsempio = New System.Windows.Forms.TextBox()
        Me.Scadenze = New System.Windows.Forms.ListBox()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Inserisci = New System.Windows.Forms.ToolStripMenuItem()
        Me.Cancella = New System.Windows.Forms.ToolStripMenuItem()
        Me.Nuovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaTutto = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBoxSpeseIncasso.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ImpostaDocumentoComePagato)
        Me.GroupBox4.Controls.Add(Me.GroupBox3)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(419, 526)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'ImpostaDocumentoComePagato
        '
        Me.ImpostaDocumentoComePagato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImpostaDocumentoComePagato.AutoSize = True
        Me.ImpostaDocumentoComePagato.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ImpostaDocumentoComePagato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImpostaDocumentoComePagato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImpostaDocumentoComePagato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ImpostaDocumentoComePagato.Location = New System.Drawing.Point(182, 502)
        Me.ImpostaDocumentoComePagato.Name = "ImpostaDocumentoComePagato"
        Me.ImpostaDocumentoComePagato.Size = New System.Drawing.Size(229, 19)
        Me.ImpostaDocumentoComePagato.TabIndex = 17
        Me.ImpostaDocumentoComePagato.Text = "Imposta documento come ""Pagato"""
        Me.ImpostaDocumentoComePagato.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TipoBonificoBancario)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.CodicePerFatturaPA)
        Me.GroupBox3.Controls.Add(Me.TipoRiba)
        Me.GroupBox3.Controls.Add(Me.Descrizione)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Attivo)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Codice)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(403, 92)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'TipoBonificoBancario
        '
        Me.TipoBonificoBancario.AutoSize = True
        Me.TipoBonificoBancario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoBonificoBancario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoBonificoBancario.ForeColor = System.Drawing.SystemColors.InfoText
        Me.TipoBonificoBancario.Location = New System.Drawing.Point(270, 17)
        Me.TipoBonificoBancario.Name = "TipoBonificoBancario"
        Me.TipoBonificoBancario.Size = New System.Drawing.Size(126, 19)
        Me.TipoBonificoBancario.TabIndex = 19
        Me.TipoBonificoBancario.Text = "Bonifico Bancario"
        Me.TipoBonificoBancario.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label17.Location = New System.Drawing.Point(11, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 15)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Fattura Elettr.:"
        '
        'CodicePerFatturaPA
        '
        Me.CodicePerFatturaPA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodicePerFatturaPA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodicePerFatturaPA.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodicePerFatturaPA.FormattingEnabled = True
        Me.CodicePerFatturaPA.Items.AddRange(New Object() {"", "MP01 - Contanti", "MP02 - Assegno", "MP03 - Assegno circolare", "MP04 - Contanti presso Tesoreria", "MP05 - Bonifico", "MP06 - Vaglia cambiario", "MP07 - Bollettino bancario", "MP08 - Carta di pagamento", "MP09 - RID", "MP10 - RID utenze", "MP11 - RID veloce", "MP12 - RIBA", "MP13 - MAV", "MP14 - Quietanza erario", "MP15 - Giroconto su conti di contabilità speciale", "MP16 - Domiciliazione bancaria", "MP17 - Domiciliazione postale", "MP18 - Bollettino di c/c postale", "MP19 - SEPA Direct Debit", "MP20 - SEPA Direct Debit CORE", "MP21 - SEPA Direct Debit B2B", "MP22 - Trattenuta su somme già riscosse", "MP23 - PagoPA"})
        Me.CodicePerFatturaPA.Location = New System.Drawing.Point(97, 61)
        Me.CodicePerFatturaPA.Name = "CodicePerFatturaPA"
        Me.CodicePerFatturaPA.Size = New System.Drawing.Size(298, 23)
        Me.CodicePerFatturaPA.TabIndex = 15
        '
        'TipoRiba
        '
        Me.TipoRiba.AutoSize = True
        Me.TipoRiba.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TipoRiba.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoRiba.ForeColor = System.Drawing.SystemColors.InfoText
        Me.TipoRiba.Location = New System.Drawing.Point(207, 17)
        Me.TipoRiba.Name = "TipoRiba"
        Me.TipoRiba.Size = New System.Drawing.Size(58, 19)
        Me.TipoRiba.TabIndex = 18
        Me.TipoRiba.Text = "Ri.Ba."
        Me.TipoRiba.UseVisualStyleBackColor = True
        '
        'Descrizione
        '
        Me.Descrizione.BackColor = System.Drawing.Color.White
        Me.Descrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione.Location = New System.Drawing.Point(97, 38)
        Me.Descrizione.MaxLength = 255
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Size = New System.Drawing.Size(298, 21)
        Me.Descrizione.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label2.Location = New System.Drawing.Point(14, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Descrizione:"
        '
        'Attivo
        '
        Me.Attivo.BackColor = System.Drawing.SystemColors.Control
        Me.Attivo.Checked = True
        Me.Attivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Attivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Attivo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Attivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Attivo.Location = New System.Drawing.Point(148, 17)
        Me.Attivo.Name = "Attivo"
        Me.Attivo.Size = New System.Drawing.Size(55, 18)
        Me.Attivo.TabIndex = 12
        Me.Attivo.TabStop = False
        Me.Attivo.Text = "Attivo"
        Me.Attivo.UseCompatibleTextRendering = True
        Me.Attivo.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label1.Location = New System.Drawing.Point(42, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Codice:"
        '
        'Codice
        '
        Me.Codice.BackColor = System.Drawing.Color.White
        Me.Codice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Codice.Location = New System.Drawing.Point(97, 15)
        Me.Codice.MaxLength = 255
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(48, 21)
        Me.Codice.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GroupBox16)
        Me.GroupBox5.Controls.Add(Me.GroupBox17)
        Me.GroupBox5.Controls.Add(Me.GroupBox14)
        Me.GroupBox5.Controls.Add(Me.GroupBox15)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Controls.Add(Me.GroupBox12)
        Me.GroupBox5.Controls.Add(Me.NumeroRate)
        Me.GroupBox5.Controls.Add(Me.GroupBox9)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.GroupBox8)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 98)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(403, 398)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Label24)
        Me.GroupBox16.Controls.Add(Me.GiorniPosticipaDicembre)
        Me.GroupBox16.Controls.Add(Me.Label25)
        Me.GroupBox16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(267, 288)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(128, 49)
        Me.GroupBox16.TabIndex = 282
        Me.GroupBox16.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Enabled = False
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label24.Location = New System.Drawing.Point(5, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 15)
        Me.Label24.TabIndex = 26
        Me.Label24.Text = ":"
        '
        'GiorniPosticipaDicembre
        '
        Me.GiorniPosticipaDicembre.BackColor = System.Drawing.Color.White
        Me.GiorniPosticipaDicembre.Enabled = False
        Me.GiorniPosticipaDicembre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GiorniPosticipaDicembre.Location = New System.Drawing.Point(18, 19)
        Me.GiorniPosticipaDicembre.MaxLength = 255
        Me.GiorniPosticipaDicembre.Name = "GiorniPosticipaDicembre"
        Me.GiorniPosticipaDicembre.Size = New System.Drawing.Size(46, 21)
        Me.GiorniPosticipaDicembre.TabIndex = 24
        Me.GiorniPosticipaDicembre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Enabled = False
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(70, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 15)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "giorni"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.RateDiDicembre)
        Me.GroupBox17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(7, 288)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(257, 49)
        Me.GroupBox17.TabIndex = 281
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Rata di dicembre"
        '
        'RateDiDicembre
        '
        Me.RateDiDicembre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RateDiDicembre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RateDiDicembre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateDiDicembre.FormattingEnabled = True
        Me.RateDiDicembre.Items.AddRange(New Object() {"", "Posticipa di", "Posticipa a gennaio", "Salta"})
        Me.RateDiDicembre.Location = New System.Drawing.Point(7, 18)
        Me.RateDiDicembre.Name = "RateDiDicembre"
        Me.RateDiDicembre.Size = New System.Drawing.Size(244, 23)
        Me.RateDiDicembre.TabIndex = 29
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label21)
        Me.GroupBox14.Controls.Add(Me.GiorniPosticipaAgosto)
        Me.GroupBox14.Controls.Add(Me.Label22)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(267, 236)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(128, 49)
        Me.GroupBox14.TabIndex = 280
        Me.GroupBox14.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Enabled = False
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label21.Location = New System.Drawing.Point(5, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 15)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = ":"
        '
        'GiorniPosticipaAgosto
        '
        Me.GiorniPosticipaAgosto.BackColor = System.Drawing.Color.White
        Me.GiorniPosticipaAgosto.Enabled = False
        Me.GiorniPosticipaAgosto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GiorniPosticipaAgosto.Location = New System.Drawing.Point(18, 19)
        Me.GiorniPosticipaAgosto.MaxLength = 255
        Me.GiorniPosticipaAgosto.Name = "GiorniPosticipaAgosto"
        Me.GiorniPosticipaAgosto.Size = New System.Drawing.Size(46, 21)
        Me.GiorniPosticipaAgosto.TabIndex = 24
        Me.GiorniPosticipaAgosto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Enabled = False
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(70, 21)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(39, 15)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "giorni"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.RateDiAgosto)
        Me.GroupBox15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(7, 237)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(257, 49)
        Me.GroupBox15.TabIndex = 279
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Rata di agosto"
        '
        'RateDiAgosto
        '
        Me.RateDiAgosto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RateDiAgosto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RateDiAgosto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RateDiAgosto.FormattingEnabled = True
        Me.RateDiAgosto.Items.AddRange(New Object() {"", "Posticipa di", "Posticipa a settembre", "Salta"})
        Me.RateDiAgosto.Location = New System.Drawing.Point(7, 18)
        Me.RateDiAgosto.Name = "RateDiAgosto"
        Me.RateDiAgosto.Size = New System.Drawing.Size(244, 23)
        Me.RateDiAgosto.TabIndex = 28
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(3, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(397, 16)
        Me.Label18.TabIndex = 278
        Me.Label18.Text = "Parametri"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label14)
        Me.GroupBox12.Controls.Add(Me.DecorrenzaPrimaRataPiuGiorni)
        Me.GroupBox12.Controls.Add(Me.Label11)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(267, 185)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(128, 49)
        Me.GroupBox12.TabIndex = 149
        Me.GroupBox12.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label14.Location = New System.Drawing.Point(5, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(10, 15)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = ":"
        '
        'DecorrenzaPrimaRataPiuGiorni
        '
        Me.DecorrenzaPrimaRataPiuGiorni.BackColor = System.Drawing.Color.White
        Me.DecorrenzaPrimaRataPiuGiorni.Enabled = False
        Me.DecorrenzaPrimaRataPiuGiorni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecorrenzaPrimaRataPiuGiorni.Location = New System.Drawing.Point(18, 19)
        Me.DecorrenzaPrimaRataPiuGiorni.MaxLength = 255
        Me.DecorrenzaPrimaRataPiuGiorni.Name = "DecorrenzaPrimaRataPiuGiorni"
        Me.DecorrenzaPrimaRataPiuGiorni.Size = New System.Drawing.Size(46, 21)
        Me.DecorrenzaPrimaRataPiuGiorni.TabIndex = 24
        Me.DecorrenzaPrimaRataPiuGiorni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Enabled = False
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(70, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(39, 15)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "giorni"
        '
        'NumeroRate
        '
        Me.NumeroRate.BackColor = System.Drawing.Color.White
        Me.NumeroRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroRate.Location = New System.Drawing.Point(141, 32)
        Me.NumeroRate.MaxLength = 255
        Me.NumeroRate.Name = "NumeroRate"
        Me.NumeroRate.Size = New System.Drawing.Size(46, 21)
        Me.NumeroRate.TabIndex = 0
        Me.NumeroRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.DecorrenzaPrimaRata)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(7, 185)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(257, 49)
        Me.GroupBox9.TabIndex = 6
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Decorrenza 1° Rata"
        '
        'DecorrenzaPrimaRata
        '
        Me.DecorrenzaPrimaRata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DecorrenzaPrimaRata.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DecorrenzaPrimaRata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecorrenzaPrimaRata.FormattingEnabled = True
        Me.DecorrenzaPrimaRata.Items.AddRange(New Object() {"Data fattura", "Fine mese data fattura", "Fine mese data fattura + giorni"})
        Me.DecorrenzaPrimaRata.Location = New System.Drawing.Point(7, 19)
        Me.DecorrenzaPrimaRata.Name = "DecorrenzaPrimaRata"
        Me.DecorrenzaPrimaRata.Size = New System.Drawing.Size(244, 23)
        Me.DecorrenzaPrimaRata.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.MesiPrimaRataPiuGiorni)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.MesiPrimaRata)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(7, 51)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(388, 40)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(30, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 15)
        Me.Label19.TabIndex = 23
        Me.Label19.Text = "Prima rata dopo:"
        '
        'MesiPrimaRataPiuGiorni
        '
        Me.MesiPrimaRataPiuGiorni.BackColor = System.Drawing.Color.White
        Me.MesiPrimaRataPiuGiorni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MesiPrimaRataPiuGiorni.Location = New System.Drawing.Point(260, 13)
        Me.MesiPrimaRataPiuGiorni.MaxLength = 255
        Me.MesiPrimaRataPiuGiorni.Name = "MesiPrimaRataPiuGiorni"
        Me.MesiPrimaRataPiuGiorni.Size = New System.Drawing.Size(46, 21)
        Me.MesiPrimaRataPiuGiorni.TabIndex = 2
        Me.MesiPrimaRataPiuGiorni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(312, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 15)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "giorni"
        '
        'MesiPrimaRata
        '
        Me.MesiPrimaRata.BackColor = System.Drawing.Color.White
        Me.MesiPrimaRata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MesiPrimaRata.Location = New System.Drawing.Point(134, 13)
        Me.MesiPrimaRata.MaxLength = 255
        Me.MesiPrimaRata.Name = "MesiPrimaRata"
        Me.MesiPrimaRata.Size = New System.Drawing.Size(46, 21)
        Me.MesiPrimaRata.TabIndex = 1
        Me.MesiPrimaRata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(186, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 15)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "mesi"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label6.Location = New System.Drawing.Point(240, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 15)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "+"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(85, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 15)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "N° Rate:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.MesiTraRatePiuGiorni)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Controls.Add(Me.MesiTraRate)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(7, 89)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(388, 40)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(31, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 15)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Periodo tra rate:"
        '
        'MesiTraRatePiuGiorni
        '
        Me.MesiTraRatePiuGiorni.BackColor = System.Drawing.Color.White
        Me.MesiTraRatePiuGiorni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MesiTraRatePiuGiorni.Location = New System.Drawing.Point(260, 13)
        Me.MesiTraRatePiuGiorni.MaxLength = 255
        Me.MesiTraRatePiuGiorni.Name = "MesiTraRatePiuGiorni"
        Me.MesiTraRatePiuGiorni.Size = New System.Drawing.Size(46, 21)
        Me.MesiTraRatePiuGiorni.TabIndex = 4
        Me.MesiTraRatePiuGiorni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(312, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 15)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "giorni"
        '
        'MesiTraRate
        '
        Me.MesiTraRate.BackColor = System.Drawing.Color.White
        Me.MesiTraRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MesiTraRate.Location = New System.Drawing.Point(134, 13)
        Me.MesiTraRate.MaxLength = 255
        Me.MesiTraRate.Name = "MesiTraRate"
        Me.MesiTraRate.Size = New System.Drawing.Size(46, 21)
        Me.MesiTraRate.TabIndex = 3
        Me.MesiTraRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(186, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 15)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "mesi"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label10.Location = New System.Drawing.Point(240, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 15)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "+"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.RipartizioneIva)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(7, 134)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(257, 49)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Ripartizione Iva"
        '
        'RipartizioneIva
        '
        Me.RipartizioneIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RipartizioneIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RipartizioneIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RipartizioneIva.FormattingEnabled = True
        Me.RipartizioneIva.Items.AddRange(New Object() {"Iva su tutte le rate", "1° rata solo iva", "Iva tutta sulla 1° rata"})
        Me.RipartizioneIva.Location = New System.Drawing.Point(7, 19)
        Me.RipartizioneIva.Name = "RipartizioneIva"
        Me.RipartizioneIva.Size = New System.Drawing.Size(244, 23)
        Me.RipartizioneIva.TabIndex = 0
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Conto)
        Me.GroupBox13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(279, 286)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(127, 49)
        Me.GroupBox13.TabIndex = 5
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Conto Prima Nota"
        '
        'Conto
        '
        Me.Conto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Conto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Conto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Conto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Conto.FormattingEnabled = True
        Me.Conto.Location = New System.Drawing.Point(6, 19)
        Me.Conto.Name = "Conto"
        Me.Conto.Size = New System.Drawing.Size(112, 23)
        Me.Conto.TabIndex = 2
        '
        'GroupBoxSpeseIncasso
        '
        Me.GroupBoxSpeseIncasso.Controls.Add(Me.ResetCampiSpeseIncasso)
        Me.GroupBoxSpeseIncasso.Controls.Add(Me.LabelCodiceIvaSpeseIncasso)
        Me.GroupBoxSpeseIncasso.Controls.Add(Me.CodiceIvaSpeseIncasso)
        Me.GroupBoxSpeseIncasso.Controls.Add(Me.LabelImportoSpeseIncasso)
        Me.GroupBoxSpeseIncasso.Controls.Add(Me.LabelDescrizioneSpeseIncasso)
        Me.GroupBoxSpeseIncasso.Controls.Add(Me.ImportoSpeseIncasso)
        Me.GroupBoxSpeseIncasso.Controls.Add(Me.DescrizioneSpeseIncasso)
        Me.GroupBoxSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSpeseIncasso.Location = New System.Drawing.Point(18, 492)
        Me.GroupBoxSpeseIncasso.Name = "GroupBoxSpeseIncasso"
        Me.GroupBoxSpeseIncasso.Size = New System.Drawing.Size(388, 49)
        Me.GroupBoxSpeseIncasso.TabIndex = 150
        Me.GroupBoxSpeseIncasso.TabStop = False
        Me.GroupBoxSpeseIncasso.Text = "Spese d'incasso"
        '
        'ResetCampiSpeseIncasso
        '
        Me.ResetCampiSpeseIncasso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampiSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampiSpeseIncasso.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ResetCampiSpeseIncasso.Image = CType(resources.GetObject("ResetCampiSpeseIncasso.Image"), System.Drawing.Image)
        Me.ResetCampiSpeseIncasso.Location = New System.Drawing.Point(356, 18)
        Me.ResetCampiSpeseIncasso.Name = "ResetCampiSpeseIncasso"
        Me.ResetCampiSpeseIncasso.Size = New System.Drawing.Size(25, 25)
        Me.ResetCampiSpeseIncasso.TabIndex = 189
        Me.ResetCampiSpeseIncasso.TabStop = False
        Me.ResetCampiSpeseIncasso.UseVisualStyleBackColor = True
        '
        'LabelCodiceIvaSpeseIncasso
        '
        Me.LabelCodiceIvaSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.LabelCodiceIvaSpeseIncasso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCodiceIvaSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCodiceIvaSpeseIncasso.ForeColor = System.Drawing.Color.Silver
        Me.LabelCodiceIvaSpeseIncasso.Location = New System.Drawing.Point(302, 23)
        Me.LabelCodiceIvaSpeseIncasso.Name = "LabelCodiceIvaSpeseIncasso"
        Me.LabelCodiceIvaSpeseIncasso.Size = New System.Drawing.Size(38, 18)
        Me.LabelCodiceIvaSpeseIncasso.TabIndex = 188
        Me.LabelCodiceIvaSpeseIncasso.Text = "Iva"
        Me.LabelCodiceIvaSpeseIncasso.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CodiceIvaSpeseIncasso
        '
        Me.CodiceIvaSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.CodiceIvaSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIvaSpeseIncasso.FormattingEnabled = True
        Me.CodiceIvaSpeseIncasso.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CodiceIvaSpeseIncasso.ItemHeight = 15
        Me.CodiceIvaSpeseIncasso.Location = New System.Drawing.Point(298, 19)
        Me.CodiceIvaSpeseIncasso.MaxDropDownItems = 30
        Me.CodiceIvaSpeseIncasso.MaxLength = 255
        Me.CodiceIvaSpeseIncasso.Name = "CodiceIvaSpeseIncasso"
        Me.CodiceIvaSpeseIncasso.Size = New System.Drawing.Size(57, 23)
        Me.CodiceIvaSpeseIncasso.TabIndex = 187
        Me.CodiceIvaSpeseIncasso.TabStop = False
        '
        'LabelImportoSpeseIncasso
        '
        Me.LabelImportoSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.LabelImportoSpeseIncasso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelImportoSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImportoSpeseIncasso.ForeColor = System.Drawing.Color.Silver
        Me.LabelImportoSpeseIncasso.Location = New System.Drawing.Point(219, 23)
        Me.LabelImportoSpeseIncasso.Name = "LabelImportoSpeseIncasso"
        Me.LabelImportoSpeseIncasso.Size = New System.Drawing.Size(73, 18)
        Me.LabelImportoSpeseIncasso.TabIndex = 186
        Me.LabelImportoSpeseIncasso.Text = "Importo"
        Me.LabelImportoSpeseIncasso.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelDescrizioneSpeseIncasso
        '
        Me.LabelDescrizioneSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.LabelDescrizioneSpeseIncasso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizioneSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizioneSpeseIncasso.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizioneSpeseIncasso.Location = New System.Drawing.Point(9, 23)
        Me.LabelDescrizioneSpeseIncasso.Name = "LabelDescrizioneSpeseIncasso"
        Me.LabelDescrizioneSpeseIncasso.Size = New System.Drawing.Size(203, 18)
        Me.LabelDescrizioneSpeseIncasso.TabIndex = 185
        Me.LabelDescrizioneSpeseIncasso.Text = "Descrizione spese ..."
        '
        'ImportoSpeseIncasso
        '
        Me.ImportoSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.ImportoSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportoSpeseIncasso.Location = New System.Drawing.Point(218, 19)
        Me.ImportoSpeseIncasso.Multiline = True
        Me.ImportoSpeseIncasso.Name = "ImportoSpeseIncasso"
        Me.ImportoSpeseIncasso.Size = New System.Drawing.Size(78, 23)
        Me.ImportoSpeseIncasso.TabIndex = 184
        Me.ImportoSpeseIncasso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DescrizioneSpeseIncasso
        '
        Me.DescrizioneSpeseIncasso.BackColor = System.Drawing.Color.White
        Me.DescrizioneSpeseIncasso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneSpeseIncasso.Location = New System.Drawing.Point(7, 19)
        Me.DescrizioneSpeseIncasso.Multiline = True
        Me.DescrizioneSpeseIncasso.Name = "DescrizioneSpeseIncasso"
        Me.DescrizioneSpeseIncasso.Size = New System.Drawing.Size(209, 23)
        Me.DescrizioneSpeseIncasso.TabIndex = 183
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(201, 36)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 144
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'IndicePagamento
        '
        Me.IndicePagamento.Location = New System.Drawing.Point(139, 36)
        Me.IndicePagamento.Name = "IndicePagamento"
        Me.IndicePagamento.Size = New System.Drawing.Size(39, 21)
        Me.IndicePagamento.TabIndex = 15
        Me.IndicePagamento.Visible = False
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 26)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(468, 384)
        Me.Griglia.TabIndex = 1
        Me.Griglia.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox1.Controls.Add(Me.IndicePagamento)
        Me.GroupBox1.Controls.Add(Me.Griglia)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox1.Location = New System.Drawing.Point(428, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(472, 413)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(2, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(468, 16)
        Me.Label16.TabIndex = 278
        Me.Label16.Text = "Elenco Pagamenti"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.CalcolaEsempio)
        Me.GroupBox2.Controls.Add(Me.GroupBox11)
        Me.GroupBox2.Controls.Add(Me.GroupBox10)
        Me.GroupBox2.Controls.Add(Me.Scadenze)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox2.Location = New System.Drawing.Point(428, 464)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(472, 116)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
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
        Me.Label20.Size = New System.Drawing.Size(468, 16)
        Me.Label20.TabIndex = 278
        Me.Label20.Text = "Esempio Calcolo Scadenze"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Gray
        Me.Label15.Location = New System.Drawing.Point(294, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(173, 16)
        Me.Label15.TabIndex = 277
        Me.Label15.Text = "Rate"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CalcolaEsempio
        '
        Me.CalcolaEsempio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CalcolaEsempio.ForeColor = System.Drawing.SystemColors.InfoText
        Me.CalcolaEsempio.Image = CType(resources.GetObject("CalcolaEsempio.Image"), System.Drawing.Image)
        Me.CalcolaEsempio.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CalcolaEsempio.Location = New System.Drawing.Point(235, 29)
        Me.CalcolaEsempio.Name = "CalcolaEsempio"
        Me.CalcolaEsempio.Size = New System.Drawing.Size(57, 83)
        Me.CalcolaEsempio.TabIndex = 172
        Me.CalcolaEsempio.Text = "Calcola Scad."
        Me.CalcolaEsempio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CalcolaEsempio.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label13)
        Me.GroupBox11.Controls.Add(Me.ImponibileTXT)
        Me.GroupBox11.Controls.Add(Me.TotaleImportoTXT)
        Me.GroupBox11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GroupBox11.Location = New System.Drawing.Point(130, 23)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(103, 88)
        Me.GroupBox11.TabIndex = 10
        Me.GroupBox11.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(11, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 28)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "Importo " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per simulazione"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImponibileTXT
        '
        Me.ImponibileTXT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ImponibileTXT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImponibileTXT.ForeColor = System.Drawing.Color.DarkGray
        Me.ImponibileTXT.Location = New System.Drawing.Point(6, 37)
        Me.ImponibileTXT.MaxLength = 255
        Me.ImponibileTXT.Name = "ImponibileTXT"
        Me.ImponibileTXT.Size = New System.Drawing.Size(91, 21)
        Me.ImponibileTXT.TabIndex = 17
        Me.ImponibileTXT.Text = "IMPONIBILE"
        Me.ImponibileTXT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TotaleImportoTXT
        '
        Me.TotaleImportoTXT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TotaleImportoTXT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleImportoTXT.ForeColor = System.Drawing.Color.DarkGray
        Me.TotaleImportoTXT.Location = New System.Drawing.Point(6, 14)
        Me.TotaleImportoTXT.MaxLength = 255
        Me.TotaleImportoTXT.Name = "TotaleImportoTXT"
        Me.TotaleImportoTXT.Size = New System.Drawing.Size(91, 21)
        Me.TotaleImportoTXT.TabIndex = 16
        Me.TotaleImportoTXT.Text = "TOTALE"
        Me.TotaleImportoTXT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label12)
        Me.GroupBox10.Controls.Add(Me.DataEsempio)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GroupBox10.Location = New System.Drawing.Point(6, 23)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(120, 88)
        Me.GroupBox10.TabIndex = 9
        Me.GroupBox10.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(6, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(107, 28)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "Data per simulazione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Formato gg/mm/aaaa"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataEsempio
        '
        Me.DataEsempio.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataEsempio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataEsempio.ForeColor = System.Drawing.Color.Black
        Me.DataEsempio.Location = New System.Drawing.Point(6, 14)
        Me.DataEsempio.MaxLength = 255
        Me.DataEsempio.Name = "DataEsempio"
        Me.DataEsempio.Size = New System.Drawing.Size(107, 21)
        Me.DataEsempio.TabIndex = 16
        Me.DataEsempio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Scadenze
        '
        Me.Scadenze.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Scadenze.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scadenze.FormattingEnabled = True
        Me.Scadenze.ItemHeight = 15
        Me.Scadenze.Location = New System.Drawing.Point(295, 47)
        Me.Scadenze.Name = "Scadenze"
        Me.Scadenze.Size = New System.Drawing.Size(172, 64)
        Me.Scadenze.TabIndex = 0
        Me.Scadenze.TabStop = False
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Inserisci, Me.Cancella, Me.Nuovo, Me.CancellaTutto})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(904, 50)
        Me.MenuStrip2.TabIndex = 309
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
        'Inserisci
        '
        Me.Inserisci.AutoSize = False
        Me.Inserisci.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Inserisci.ForeColor = System.Drawing.Color.Black
        Me.Inserisci.Image = CType(resources.GetObject("Inserisci.Image"), System.Drawing.Image)
        Me.Inserisci.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Inserisci.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Inserisci.Name = "Inserisci"
        Me.Inserisci.Size = New System.Drawing.Size(80, 50)
        Me.Inserisci.Text = "Crea"
        Me.Inserisci.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Inserisci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Cancella
        '
        Me.Cancella.AutoSize = False
        Me.Cancella.Enabled = False
        Me.Cancella.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancella.ForeColor = System.Drawing.Color.Black
        Me.Cancella.Image = CType(resources.GetObject("Cancella.Image"), System.Drawing.Image)
        Me.Cancella.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Cancella.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Cancella.Name = "Cancella"
        Me.Cancella.Size = New System.Drawing.Size(80, 50)
        Me.Cancella.Text = "Cancella"
        Me.Cancella.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Cancella.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Nuovo
        '
        Me.Nuovo.AutoSize = False
        Me.Nuovo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nuovo.ForeColor = System.Drawing.Color.Black
        Me.Nuovo.Image = CType(resources.GetObject("Nuovo.Image"), System.Drawing.Image)
        Me.Nuovo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Nuovo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Nuovo.Name = "Nuovo"
        Me.Nuovo.Size = New System.Drawing.Size(80, 50)
        Me.Nuovo.Text = "Nuovo"
        Me.Nuovo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Nuovo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CancellaTutto
        '
        Me.CancellaTutto.AutoSize = False
        Me.CancellaTutto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaTutto.ForeColor = System.Drawing.Color.Black
        Me.CancellaTutto.Image = CType(resources.GetObject("CancellaTutto.Image"), System.Drawing.Image)
        Me.CancellaTutto.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancellaTutto.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CancellaTutto.Name = "CancellaTutto"
        Me.CancellaTutto.Size = New System.Drawing.Size(80, 50)
        Me.CancellaTutto.Text = "Cancella"
        Me.CancellaTutto.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancellaTutto.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(456, 2)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(384, 43)
        Me.LabelMenuTitolo.TabIndex = 312
        Me.LabelMenuTitolo.Text = "» tabella pagamenti ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(907, 6)
        Me.ProgressBarMenu.TabIndex = 313
        '
        'F_TabellaPagamenti
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(904, 584)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBoxSpeseIncasso)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "F_TabellaPagamenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabella Pagamenti"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBoxSpeseIncasso.ResumeLayout(False)
        Me.GroupBoxSpeseIncasso.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
