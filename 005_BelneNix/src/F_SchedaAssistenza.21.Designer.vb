Partial Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LabelIndirizzoDestinazione.Location = New System.Drawing.Point(4, 55)
        Me.LabelIndirizzoDestinazione.Name = "LabelIndirizzoDestinazione"
        Me.LabelIndirizzoDestinazione.Size = New System.Drawing.Size(373, 18)
        Me.LabelIndirizzoDestinazione.TabIndex = 175
        Me.LabelIndirizzoDestinazione.Text = "Indirizzo ..."
        '
        'IndirizzoDestinazione
        '
        Me.IndirizzoDestinazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IndirizzoDestinazione.BackColor = System.Drawing.Color.White
        Me.IndirizzoDestinazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoDestinazione.Location = New System.Drawing.Point(2, 52)
        Me.IndirizzoDestinazione.MaxLength = 255
        Me.IndirizzoDestinazione.Name = "IndirizzoDestinazione"
        Me.IndirizzoDestinazione.Size = New System.Drawing.Size(377, 21)
        Me.IndirizzoDestinazione.TabIndex = 25
        '
        'TimerAggiornamentoAnagraficaTramiteWebService
        '
        Me.TimerAggiornamentoAnagraficaTramiteWebService.Interval = 3000
        '
        'GroupBoxAnnotazioni
        '
        Me.GroupBoxAnnotazioni.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxAnnotazioni.Controls.Add(Me.IdWeb)
        Me.GroupBoxAnnotazioni.Controls.Add(Me.Label7)
        Me.GroupBoxAnnotazioni.Controls.Add(Me.Annotazioni)
        Me.GroupBoxAnnotazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAnnotazioni.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxAnnotazioni.Location = New System.Drawing.Point(1010, 54)
        Me.GroupBoxAnnotazioni.Name = "GroupBoxAnnotazioni"
        Me.GroupBoxAnnotazioni.Size = New System.Drawing.Size(250, 214)
        Me.GroupBoxAnnotazioni.TabIndex = 348
        Me.GroupBoxAnnotazioni.TabStop = False
        '
        'IdWeb
        '
        Me.IdWeb.BackColor = System.Drawing.Color.Red
        Me.IdWeb.Location = New System.Drawing.Point(196, 9)
        Me.IdWeb.Name = "IdWeb"
        Me.IdWeb.Size = New System.Drawing.Size(50, 21)
        Me.IdWeb.TabIndex = 168
        Me.IdWeb.TabStop = False
        Me.IdWeb.Visible = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(2, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(246, 16)
        Me.Label7.TabIndex = 263
        Me.Label7.Text = "Annotazioni ..."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Annotazioni
        '
        Me.Annotazioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Annotazioni.BackColor = System.Drawing.Color.White
        Me.Annotazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Annotazioni.Location = New System.Drawing.Point(2, 26)
        Me.Annotazioni.Multiline = True
        Me.Annotazioni.Name = "Annotazioni"
        Me.Annotazioni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Annotazioni.Size = New System.Drawing.Size(246, 185)
        Me.Annotazioni.TabIndex = 35
        '
        'GroupBoxStatoIntervento
        '
        Me.GroupBoxStatoIntervento.Controls.Add(Me.ConfiguraStatiInterventi)
        Me.GroupBoxStatoIntervento.Controls.Add(Me.StatoIntervento)
        Me.GroupBoxStatoIntervento.Controls.Add(Me.Label8)
        Me.GroupBoxStatoIntervento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxStatoIntervento.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxStatoIntervento.Location = New System.Drawing.Point(4, 286)
        Me.GroupBoxStatoIntervento.Name = "GroupBoxStatoIntervento"
        Me.GroupBoxStatoIntervento.Size = New System.Drawing.Size(228, 52)
        Me.GroupBoxStatoIntervento.TabIndex = 376
        Me.GroupBoxStatoIntervento.TabStop = False
        '
        'ConfiguraStatiInterventi
        '
        Me.ConfiguraStatiInterventi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraStatiInterventi.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraStatiInterventi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraStatiInterventi.Location = New System.Drawing.Point(202, 25)
        Me.ConfiguraStatiInterventi.Name = "ConfiguraStatiInterventi"
        Me.ConfiguraStatiInterventi.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraStatiInterventi.TabIndex = 283
        Me.ConfiguraStatiInterventi.TabStop = False
        Me.ConfiguraStatiInterventi.Text = "«"
        Me.ConfiguraStatiInterventi.UseVisualStyleBackColor = True
        '
        'StatoIntervento
        '
        Me.StatoIntervento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatoIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StatoIntervento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StatoIntervento.FormattingEnabled = True
        Me.StatoIntervento.Location = New System.Drawing.Point(2, 26)
        Me.StatoIntervento.Name = "StatoIntervento"
        Me.StatoIntervento.Size = New System.Drawing.Size(200, 23)
        Me.StatoIntervento.TabIndex = 277
        Me.StatoIntervento.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(2, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(224, 16)
        Me.Label8.TabIndex = 263
        Me.Label8.Text = "Stato Intervento"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxInterventoRiparazioneRichiesta
        '
        Me.GroupBoxInterventoRiparazioneRichiesta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxInterventoRiparazioneRichiesta.Controls.Add(Me.LabelInterventoRiparazioneRichiesta)
        Me.GroupBoxInterventoRiparazioneRichiesta.Controls.Add(Me.InterventoRiparazioneRichiesta)
        Me.GroupBoxInterventoRiparazioneRichiesta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxInterventoRiparazioneRichiesta.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxInterventoRiparazioneRichiesta.Location = New System.Drawing.Point(238, 262)
        Me.GroupBoxInterventoRiparazioneRichiesta.Name = "GroupBoxInterventoRiparazioneRichiesta"
        Me.GroupBoxInterventoRiparazioneRichiesta.Size = New System.Drawing.Size(1022, 108)
        Me.GroupBoxInterventoRiparazioneRichiesta.TabIndex = 378
        Me.GroupBoxInterventoRiparazioneRichiesta.TabStop = False
        '
        'LabelInterventoRiparazioneRichiesta
        '
        Me.LabelInterventoRiparazioneRichiesta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInterventoRiparazioneRichiesta.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelInterventoRiparazioneRichiesta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInterventoRiparazioneRichiesta.ForeColor = System.Drawing.Color.Gray
        Me.LabelInterventoRiparazioneRichiesta.Location = New System.Drawing.Point(2, 9)
        Me.LabelInterventoRiparazioneRichiesta.Name = "LabelInterventoRiparazioneRichiesta"
        Me.LabelInterventoRiparazioneRichiesta.Size = New System.Drawing.Size(1018, 16)
        Me.LabelInterventoRiparazioneRichiesta.TabIndex = 263
        Me.LabelInterventoRiparazioneRichiesta.Text = "Intervento Richiesto"
        Me.LabelInterventoRiparazioneRichiesta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InterventoRiparazioneRichiesta
        '
        Me.InterventoRiparazioneRichiesta.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InterventoRiparazioneRichiesta.BackColor = System.Drawing.Color.White
        Me.InterventoRiparazioneRichiesta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InterventoRiparazioneRichiesta.Location = New System.Drawing.Point(2, 26)
        Me.InterventoRiparazioneRichiesta.Multiline = True
        Me.InterventoRiparazioneRichiesta.Name = "InterventoRiparazioneRichiesta"
        Me.InterventoRiparazioneRichiesta.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.InterventoRiparazioneRichiesta.Size = New System.Drawing.Size(1018, 79)
        Me.InterventoRiparazioneRichiesta.TabIndex = 36
        '
        'GroupBoxInterventoRiparazioneEffettuata
        '
        Me.GroupBoxInterventoRiparazioneEffettuata.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxInterventoRiparazioneEffettuata.Controls.Add(Me.GroupBoxProblemiDiCalcoloSuScheda)
        Me.GroupBoxInterventoRiparazioneEffettuata.Controls.Add(Me.GrigliaRigheApp)
        Me.GroupBoxInterventoRiparazioneEffettuata.Controls.Add(Me.ComboPrezziIvaInclusa)
        Me.GroupBoxInterventoRiparazioneEffettuata.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBoxInterventoRiparazioneEffettuata.Controls.Add(Me.RigheAssistenza)
        Me.GroupBoxInterventoRiparazioneEffettuata.Controls.Add(Me.LabelInterventoRiparazioneEffettuata)
        Me.GroupBoxInterventoRiparazioneEffettuata.Controls.Add(Me.InterventoRiparazioneEffettuata)
        Me.GroupBoxInterventoRiparazioneEffettuata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxInterventoRiparazioneEffettuata.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxInterventoRiparazioneEffettuata.Location = New System.Drawing.Point(238, 365)
        Me.GroupBoxInterventoRiparazioneEffettuata.Name = "GroupBoxInterventoRiparazioneEffettuata"
        Me.GroupBoxInterventoRiparazioneEffettuata.Size = New System.Drawing.Size(1022, 285)
        Me.GroupBoxInterventoRiparazioneEffettuata.TabIndex = 379
        Me.GroupBoxInterventoRiparazioneEffettuata.TabStop = False
        '
        'GroupBoxProblemiDiCalcoloSuScheda
        '
        Me.GroupBoxProblemiDiCalcoloSuScheda.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBoxProblemiDiCalcoloSuScheda.BackColor = System.Drawing.Color.LightYellow
        Me.GroupBoxProblemiDiCalcoloSuScheda.Controls.Add(Me.PictureBox2)
        Me.GroupBoxProblemiDiCalcoloSuScheda.Controls.Add(Me.Label18)
        Me.GroupBoxProblemiDiCalcoloSuScheda.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxProblemiDiCalcoloSuScheda.Location = New System.Drawing.Point(276, 160)
        Me.GroupBoxProblemiDiCalcoloSuScheda.Name = "GroupBoxProblemiDiCalcoloSuScheda"
        Me.GroupBoxProblemiDiCalcoloSuScheda.Size = New System.Drawing.Size(470, 40)
        Me.GroupBoxProblemiDiCalcoloSuScheda.TabIndex = 380
        Me.GroupBoxProblemiDiCalcoloSuScheda.TabStop = False
        Me.GroupBoxProblemiDiCalcoloSuScheda.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(8, 14)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(32, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(432, 18)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Attenzione, importi delle righe da ricalcolare: salvare la scheda"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrigliaRigheApp
        '
        Me.GrigliaRigheApp.AllowUserToAddRows = False
        Me.GrigliaRigheApp.AllowUserToDeleteRows = False
        Me.GrigliaRigheApp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaRigheApp.Location = New System.Drawing.Point(780, 150)
        Me.GrigliaRigheApp.Name = "GrigliaRigheApp"
        Me.GrigliaRigheApp.RowHeadersVisible = False
        Me.GrigliaRigheApp.Size = New System.Drawing.Size(200, 60)
        Me.GrigliaRigheApp.TabIndex = 381
        Me.GrigliaRigheApp.TabStop = False
        Me.GrigliaRigheApp.Visible = False
        '
        'ComboPrezziIvaInclusa
        '
        Me.ComboPrezziIvaInclusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboPrezziIvaInclusa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPrezziIvaInclusa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboPrezziIvaInclusa.FormattingEnabled = True
        Me.ComboPrezziIvaInclusa.Items.AddRange(New Object() {"Imponibile €", "Iva Inclusa €"})
        Me.ComboPrezziIvaInclusa.Location = New System.Drawing.Point(569, 97)
        Me.ComboPrezziIvaInclusa.Name = "ComboPrezziIvaInclusa"
        Me.ComboPrezziIvaInclusa.Size = New System.Drawing.Size(91, 23)
        Me.ComboPrezziIvaInclusa.TabIndex = 330
        Me.ComboPrezziIvaInclusa.TabStop = False
        Me.ComboPrezziIvaInclusa.BackColor = System.Drawing.SystemColors.Window
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(154, 150)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 23)
        Me.PulsantePerImmagine.TabIndex = 179
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'RigheAssistenza
        '
        Me.RigheAssistenza.AllowUserToDeleteRows = False
        Me.RigheAssistenza.AllowUserToResizeRows = False
        Me.RigheAssistenza.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RigheAssistenza.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.RigheAssistenza.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.RigheAssistenza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RigheAssistenza.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RigheAssistenza.DefaultCellStyle = DataGridViewCellStyle1
        Me.RigheAssistenza.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.RigheAssistenza.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.RigheAssistenza.Location = New System.Drawing.Point(2, 96)
        Me.RigheAssistenza.Name = "RigheAssistenza"
        Me.RigheAssistenza.RowHeadersVisible = False
        Me.RigheAssistenza.Size = New System.Drawing.Size(1018, 186)
        Me.RigheAssistenza.TabIndex = 37
        '
        'LabelInterventoRiparazioneEffettuata
        '
        Me.LabelInterventoRiparazioneEffettuata.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInterventoRiparazioneEffettuata.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelInterventoRiparazioneEffettuata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInterventoRiparazioneEffettuata.ForeColor = System.Drawing.Color.Gray
        Me.LabelInterventoRiparazioneEffettuata.Location = New System.Drawing.Point(2, 9)
        Me.LabelInterventoRiparazioneEffettuata.Name = "LabelInterventoRiparazioneEffettuata"
        Me.LabelInterventoRiparazioneEffettuata.Size = New System.Drawing.Size(1018, 16)
        Me.LabelInterventoRiparazioneEffettuata.TabIndex = 263
        Me.LabelInterventoRiparazioneEffettuata.Text = "Intervento Effettuato"
        Me.LabelInterventoRiparazioneEffettuata.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InterventoRiparazioneEffettuata
        '
        Me.InterventoRiparazioneEffettuata.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InterventoRiparazioneEffettuata.BackColor = System.Drawing.Color.White
        Me.InterventoRiparazioneEffettuata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InterventoRiparazioneEffettuata.Location = New System.Drawing.Point(2, 26)
        Me.InterventoRiparazioneEffettuata.Multiline = True
        Me.InterventoRiparazioneEffettuata.Name = "InterventoRiparazioneEffettuata"
        Me.InterventoRiparazioneEffettuata.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.InterventoRiparazioneEffettuata.Size = New System.Drawing.Size(1018, 68)
        Me.InterventoRiparazioneEffettuata.TabIndex = 36
        '
        'TimerColonnaDescrizione
        '
        Me.TimerColonnaDescrizione.Interval = 10
        '
        'TimerColonnaQta
        '
        Me.TimerColonnaQta.Interval = 10
        '
        'IvaInclusa
        '
        Me.IvaInclusa.AutoSize = True
        Me.IvaInclusa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.IvaInclusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IvaInclusa.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaInclusa.ForeColor = System.Drawing.Color.Maroon
        Me.IvaInclusa.Location = New System.Drawing.Point(624, 700)
        Me.IvaInclusa.Name = "IvaInclusa"
        Me.IvaInclusa.Size = New System.Drawing.Size(91, 20)
        Me.IvaInclusa.TabIndex = 209
        Me.IvaInclusa.Text = "IvaInclusa"
        Me.IvaInclusa.UseVisualStyleBackColor = True
        Me.IvaInclusa.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.InfoArticoloNonDisponibile)
        Me.GroupBox5.Controls.Add(Me.InfoRighe)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox5.Location = New System.Drawing.Point(238, 648)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(750, 35)
        Me.GroupBox5.TabIndex = 369
        Me.GroupBox5.TabStop = False
        '
        'InfoArticoloNonDisponibile
        '
        Me.InfoArticoloNonDisponibile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoArticoloNonDisponibile.BackColor = System.Drawing.Color.White
        Me.InfoArticoloNonDisponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoArticoloNonDisponibile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InfoArticoloNonDisponibile.Location = New System.Drawing.Point(520, 12)
        Me.InfoArticoloNonDisponibile.Name = "InfoArticoloNonDisponibile"
        Me.InfoArticoloNonDisponibile.Size = New System.Drawing.Size(226, 18)
        Me.InfoArticoloNonDisponibile.TabIndex = 1
        Me.InfoArticoloNonDisponibile.Text = "Articolo non disponibile!"
        Me.InfoArticoloNonDisponibile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InfoArticoloNonDisponibile.Visible = False
        '
        'InfoRighe
        '
        Me.InfoRighe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoRighe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoRighe.ForeColor = System.Drawing.Color.Gray
        Me.InfoRighe.Location = New System.Drawing.Point(4, 12)
        Me.InfoRighe.Name = "InfoRighe"
        Me.InfoRighe.Size = New System.Drawing.Size(742, 18)
        Me.InfoRighe.TabIndex = 0
        Me.InfoRighe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ApriMagazzino
        '
        Me.ApriMagazzino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ApriMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriMagazzino.ForeColor = System.Drawing.Color.Black
        Me.ApriMagazzino.Location = New System.Drawing.Point(2, 11)
        Me.ApriMagazzino.Name = "ApriMagazzino"
        Me.ApriMagazzino.Size = New System.Drawing.Size(224, 26)
        Me.ApriMagazzino.TabIndex = 0
        Me.ApriMagazzino.TabStop = False
        Me.ApriMagazzino.Text = "Apri Elenco Articoli"
        Me.ApriMagazzino.UseVisualStyleBackColor = True
        '
        'GroupBoxMagazzino
        '
        Me.GroupBoxMagazzino.Controls.Add(Me.VisualizzaMagazziniInRighe)
        Me.GroupBoxMagazzino.Controls.Add(Me.LabelMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.CodiceMagazzino)
        Me.GroupBoxMagazzino.Controls.Add(Me.Magazzino)
        Me.GroupBoxMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxMagazzino.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBoxMagazzino.Location = New System.Drawing.Point(4, 368)
        Me.GroupBoxMagazzino.Name = "GroupBoxMagazzino"
        Me.GroupBoxMagazzino.Size = New System.Drawing.Size(228, 52)
        Me.GroupBoxMagazzino.TabIndex = 377
        Me.GroupBoxMagazzino.TabStop = False
        '
        'VisualizzaMagazziniInRighe
        '
        Me.VisualizzaMagazziniInRighe.Appearance = System.Windows.Forms.Appearance.Button
        Me.VisualizzaMagazziniInRighe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaMagazziniInRighe.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaMagazziniInRighe.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.VisualizzaMagazziniInRighe.Location = New System.Drawing.Point(202, 25)
        Me.VisualizzaMagazziniInRighe.Name = "VisualizzaMagazziniInRighe"
        Me.VisualizzaMagazziniInRighe.Size = New System.Drawing.Size(25, 25)
        Me.VisualizzaMagazziniInRighe.TabIndex = 201
        Me.VisualizzaMagazziniInRighe.TabStop = False
        Me.VisualizzaMagazziniInRighe.Text = "..."
        Me.VisualizzaMagazziniInRighe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.VisualizzaMagazziniInRighe.UseVisualStyleBackColor = True
        '
        'LabelMagazzino
        '
        Me.LabelMagazzino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMagazzino.BackColor = System.Drawing.Color.DarkGray
        Me.LabelMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMagazzino.ForeColor = System.Drawing.Color.White
        Me.LabelMagazzino.Location = New System.Drawing.Point(2, 9)
        Me.LabelMagazzino.Name = "LabelMagazzino"
        Me.LabelMagazzino.Size = New System.Drawing.Size(224, 16)
        Me.LabelMagazzino.TabIndex = 202
        Me.LabelMagazzino.Text = "Magazzino"
        Me.LabelMagazzino.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CodiceMagazzino
        '
        Me.CodiceMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino.FormattingEnabled = True
        Me.CodiceMagazzino.Location = New System.Drawing.Point(150, 26)
        Me.CodiceMagazzino.Name = "CodiceMagazzino"
        Me.CodiceMagazzino.Size = New System.Drawing.Size(50, 23)
        Me.CodiceMagazzino.TabIndex = 1
        Me.CodiceMagazzino.TabStop = False
        Me.CodiceMagazzino.Visible = False
        '
        'Magazzino
        '
        Me.Magazzino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Magazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Magazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Magazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Magazzino.FormattingEnabled = True
        Me.Magazzino.Location = New System.Drawing.Point(2, 26)
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.Size = New System.Drawing.Size(200, 23)
        Me.Magazzino.TabIndex = 0
        Me.Magazzino.TabStop = False
        Me.Magazzino.Enabled = False
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Label3)
        Me.GroupBox28.Controls.Add(Me.Listino)
        Me.GroupBox28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox28.Location = New System.Drawing.Point(4, 415)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(228, 52)
        Me.GroupBox28.TabIndex = 329
        Me.GroupBox28.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(2, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 16)
        Me.Label3.TabIndex = 263
        Me.Label3.Text = "Listino"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Listino
        '
        Me.Listino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Listino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Listino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Listino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Listino.FormattingEnabled = True
        Me.Listino.Items.AddRange(New Object() {"Acquisto", "Vendita 1", "Vendita 2", "Vendita 3", "Vendita 4", "Vendita 5"})
        Me.Listino.Location = New System.Drawing.Point(2, 26)
        Me.Listino.Name = "Listino"
        Me.Listino.Size = New System.Drawing.Size(224, 23)
        Me.Listino.TabIndex = 0
        Me.Listino.TabStop = False
        '
        'TimerArticoloNonDisponibile
        '
        Me.TimerArticoloNonDisponibile.Interval = 3000
        '
        'GroupBoxArticoli
        '
        Me.GroupBoxArticoli.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxArticoli.BackColor = System.Drawing.Color.White
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBoxColori)
        Me.GroupBoxArticoli.Controls.Add(Me.CodiceArticolo)
        Me.GroupBoxArticoli.Controls.Add(Me.Label68)
        Me.GroupBoxArticoli.Controls.Add(Me.DescrizioneRic)
        Me.GroupBoxArticoli.Controls.Add(Me.CodiceRic)
        Me.GroupBoxArticoli.Controls.Add(Me.Combo5)
        Me.GroupBoxArticoli.Controls.Add(Me.Combo4)
        Me.GroupBoxArticoli.Controls.Add(Me.GrigliaArticoli)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBoxCampiRinominabili)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox14)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox7)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox8)
        Me.GroupBoxArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxArticoli.Location = New System.Drawing.Point(238, 262)
        Me.GroupBoxArticoli.Name = "GroupBoxArticoli"
        Me.GroupBoxArticoli.Size = New System.Drawing.Size(1022, 205)
        Me.GroupBoxArticoli.TabIndex = 185
        Me.GroupBoxArticoli.TabStop = False
        Me.GroupBoxArticoli.Visible = False
        '
        'GroupBoxColori
        '
        Me.GroupBoxColori.Controls.Add(Me.ColoreSoldi)
        Me.GroupBoxColori.Controls.Add(Me.ColoreSelezioneSezione)
        Me.GroupBoxColori.Controls.Add(Me.ColorePIvaErrata)
        Me.GroupBoxColori.Controls.Add(Me.ColoreRossoRitenuta)
        Me.GroupBoxColori.Controls.Add(Me.ColorePagatoParzialmente)
        Me.GroupBoxColori.Controls.Add(Me.ColoreInfo)
        Me.GroupBoxColori.Controls.Add(Me.ColoreIva)
        Me.GroupBoxColori.Location = New System.Drawing.Point(560, 120)
        Me.GroupBoxColori.Name = "GroupBoxColori"
        Me.GroupBoxColori.Size = New System.Drawing.Size(180, 40)
        Me.GroupBoxColori.TabIndex = 10
        Me.GroupBoxColori.TabStop = False
        Me.GroupBoxColori.Text = "Colori"
        Me.GroupBoxColori.Visible = False
        '
        'ColoreSoldi
        '
        Me.ColoreSoldi.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ColoreSoldi.Location = New System.Drawing.Point(6, 16)
        Me.ColoreSoldi.Name = "ColoreSoldi"
        Me.ColoreSoldi.Size = New System.Drawing.Size(18, 18)
        Me.ColoreSoldi.TabIndex = 0
        '
        'ColoreSelezioneSezione
        '
        Me.ColoreSelezioneSezione.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ColoreSelezioneSezione.Location = New System.Drawing.Point(25, 16)
        Me.ColoreSelezioneSezione.Name = "ColoreSelezioneSezione"
        Me.ColoreSelezioneSezione.Size = New System.Drawing.Size(18, 18)
        Me.ColoreSelezioneSezione.TabIndex = 1
        '
        'ColorePIvaErrata
        '
        Me.ColorePIvaErrata.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.ColorePIvaErrata.Location = New System.Drawing.Point(44, 16)
        Me.ColorePIvaErrata.Name = "ColorePIvaErrata"
        Me.ColorePIvaErrata.Size = New System.Drawing.Size(18, 18)
        Me.ColorePIvaErrata.TabIndex = 2
        '
        'ColoreRossoRitenuta
        '
        Me.ColoreRossoRitenuta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ColoreRossoRitenuta.Location = New System.Drawing.Point(63, 16)
        Me.ColoreRossoRitenuta.Name = "ColoreRossoRitenuta"
        Me.ColoreRossoRitenuta.Size = New System.Drawing.Size(18, 18)
        Me.ColoreRossoRitenuta.TabIndex = 3
        '
        'ColorePagatoParzialmente
        '
        Me.ColorePagatoParzialmente.BackColor = System.Drawing.Color.DarkOrange
        Me.ColorePagatoParzialmente.Location = New System.Drawing.Point(82, 16)
        Me.ColorePagatoParzialmente.Name = "ColorePagatoParzialmente"
        Me.ColorePagatoParzialmente.Size = New System.Drawing.Size(18, 18)
        Me.ColorePagatoParzialmente.TabIndex = 4
        '
        'ColoreInfo
        '
        Me.ColoreInfo.BackColor = System.Drawing.SystemColors.Info
        Me.ColoreInfo.Location = New System.Drawing.Point(101, 16)
        Me.ColoreInfo.Name = "ColoreInfo"
        Me.ColoreInfo.Size = New System.Drawing.Size(18, 18)
        Me.ColoreInfo.TabIndex = 5
        '
        'ColoreIva
        '
        Me.ColoreIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ColoreIva.Location = New System.Drawing.Point(120, 16)
        Me.ColoreIva.Name = "ColoreIva"
        Me.ColoreIva.Size = New System.Drawing.Size(18, 18)
        Me.ColoreIva.TabIndex = 6
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.Location = New System.Drawing.Point(560, 165)
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.Size = New System.Drawing.Size(100, 21)
        Me.CodiceArticolo.TabIndex = 11
        Me.CodiceArticolo.TabStop = False
        Me.CodiceArticolo.Visible = False
        '
        'Label68
        '
        Me.Label68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Gray
        Me.Label68.Location = New System.Drawing.Point(818, 106)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(40, 18)
        Me.Label68.TabIndex = 3
        Me.Label68.Text = "Cerca"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DescrizioneRic
        '
        Me.DescrizioneRic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescrizioneRic.BackColor = System.Drawing.Color.White
        Me.DescrizioneRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneRic.Location = New System.Drawing.Point(929, 104)
        Me.DescrizioneRic.MaxLength = 255
        Me.DescrizioneRic.Name = "DescrizioneRic"
        Me.DescrizioneRic.Size = New System.Drawing.Size(90, 21)
        Me.DescrizioneRic.TabIndex = 2
        '
        'CodiceRic
        '
        Me.CodiceRic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceRic.BackColor = System.Drawing.Color.White
        Me.CodiceRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceRic.Location = New System.Drawing.Point(858, 104)
        Me.CodiceRic.MaxLength = 255
        Me.CodiceRic.Name = "CodiceRic"
        Me.CodiceRic.Size = New System.Drawing.Size(70, 21)
        Me.CodiceRic.TabIndex = 1
        '
        'Combo5
        '
        Me.Combo5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Combo5.FormattingEnabled = True
        Me.Combo5.Location = New System.Drawing.Point(670, 165)
        Me.Combo5.Name = "Combo5"
        Me.Combo5.Size = New System.Drawing.Size(60, 23)
        Me.Combo5.TabIndex = 13
        Me.Combo5.TabStop = False
        Me.Combo5.Visible = False
        '
        'Combo4
        '
        Me.Combo4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Combo4.FormattingEnabled = True
        Me.Combo4.Location = New System.Drawing.Point(740, 165)
        Me.Combo4.Name = "Combo4"
        Me.Combo4.Size = New System.Drawing.Size(60, 23)
        Me.Combo4.TabIndex = 12
        Me.Combo4.TabStop = False
        Me.Combo4.Visible = False
        '
        'GrigliaArticoli
        '
        Me.GrigliaArticoli.AllowUserToAddRows = False
        Me.GrigliaArticoli.AllowUserToDeleteRows = False
        Me.GrigliaArticoli.AllowUserToResizeRows = False
        Me.GrigliaArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaArticoli.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaArticoli.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaArticoli.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaArticoli.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaArticoli.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaArticoli.Location = New System.Drawing.Point(4, 12)
        Me.GrigliaArticoli.MultiSelect = False
        Me.GrigliaArticoli.Name = "GrigliaArticoli"
        Me.GrigliaArticoli.ReadOnly = True
        Me.GrigliaArticoli.RowHeadersVisible = False
        Me.GrigliaArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaArticoli.Size = New System.Drawing.Size(810, 189)
        Me.GrigliaArticoli.TabIndex = 9
        '
        'GroupBoxCampiRinominabili
        '
        Me.GroupBoxCampiRinominabili.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.LabelCampo1)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo4)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo3)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo2)
        Me.GroupBoxCampiRinominabili.Controls.Add(Me.Campo1)
        Me.GroupBoxCampiRinominabili.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCampiRinominabili.Location = New System.Drawing.Point(818, 2)
        Me.GroupBoxCampiRinominabili.Name = "GroupBoxCampiRinominabili"
        Me.GroupBoxCampiRinominabili.Size = New System.Drawing.Size(201, 102)
        Me.GroupBoxCampiRinominabili.TabIndex = 8
        Me.GroupBoxCampiRinominabili.TabStop = False
        '
        'LabelCampo4
        '
        Me.LabelCampo4.BackColor = System.Drawing.Color.White
        Me.LabelCampo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo4.Location = New System.Drawing.Point(5, 80)
        Me.LabelCampo4.Name = "LabelCampo4"
        Me.LabelCampo4.Size = New System.Drawing.Size(170, 17)
        Me.LabelCampo4.TabIndex = 7
        Me.LabelCampo4.Text = "Campo 4 ..."
        Me.LabelCampo4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo3
        '
        Me.LabelCampo3.BackColor = System.Drawing.Color.White
        Me.LabelCampo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo3.Location = New System.Drawing.Point(5, 57)
        Me.LabelCampo3.Name = "LabelCampo3"
        Me.LabelCampo3.Size = New System.Drawing.Size(170, 17)
        Me.LabelCampo3.TabIndex = 6
        Me.LabelCampo3.Text = "Campo 3 ..."
        Me.LabelCampo3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo2
        '
        Me.LabelCampo2.BackColor = System.Drawing.Color.White
        Me.LabelCampo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo2.Location = New System.Drawing.Point(5, 34)
        Me.LabelCampo2.Name = "LabelCampo2"
        Me.LabelCampo2.Size = New System.Drawing.Size(170, 17)
        Me.LabelCampo2.TabIndex = 5
        Me.LabelCampo2.Text = "Campo 2 ..."
        Me.LabelCampo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo1
        '
        Me.LabelCampo1.BackColor = System.Drawing.Color.White
        Me.LabelCampo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelCampo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1.ForeColor = System.Drawing.Color.Silver
        Me.LabelCampo1.Location = New System.Drawing.Point(5, 11)
        Me.LabelCampo1.Name = "LabelCampo1"
        Me.LabelCampo1.Size = New System.Drawing.Size(170, 17)
        Me.LabelCampo1.TabIndex = 4
        Me.LabelCampo1.Text = "Campo 1 ..."
        Me.LabelCampo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Campo4
        '
        Me.Campo4.BackColor = System.Drawing.Color.White
        Me.Campo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo4.FormattingEnabled = True
        Me.Campo4.IntegralHeight = False
        Me.Campo4.Location = New System.Drawing.Point(2, 77)
        Me.Campo4.Name = "Campo4"
        Me.Campo4.Size = New System.Drawing.Size(197, 23)
        Me.Campo4.TabIndex = 3
        '
        'Campo3
        '
        Me.Campo3.BackColor = System.Drawing.Color.White
        Me.Campo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo3.FormattingEnabled = True
        Me.Campo3.IntegralHeight = False
        Me.Campo3.Location = New System.Drawing.Point(2, 54)
        Me.Campo3.Name = "Campo3"
        Me.Campo3.Size = New System.Drawing.Size(197, 23)
        Me.Campo3.TabIndex = 2
        '
        'Campo2
        '
        Me.Campo2.BackColor = System.Drawing.Color.White
        Me.Campo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo2.FormattingEnabled = True
        Me.Campo2.IntegralHeight = False
        Me.Campo2.Location = New System.Drawing.Point(2, 31)
        Me.Campo2.Name = "Campo2"
        Me.Campo2.Size = New System.Drawing.Size(197, 23)
        Me.Campo2.TabIndex = 1
        '
        'Campo1
        '
        Me.Campo1.BackColor = System.Drawing.Color.White
        Me.Campo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo1.FormattingEnabled = True
        Me.Campo1.IntegralHeight = False
        Me.Campo1.Location = New System.Drawing.Point(2, 8)
        Me.Campo1.Name = "Campo1"
        Me.Campo1.Size = New System.Drawing.Size(197, 23)
        Me.Campo1.TabIndex = 0
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Controls.Add(Me.InserisciArticolo)
        Me.GroupBox14.Controls.Add(Me.AggiungiArticolo)
        Me.GroupBox14.Location = New System.Drawing.Point(818, 149)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(201, 30)
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.TabStop = False
        '
        'InserisciArticolo
        '
        Me.InserisciArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciArticolo.Location = New System.Drawing.Point(3, 6)
        Me.InserisciArticolo.Name = "InserisciArticolo"
        Me.InserisciArticolo.Size = New System.Drawing.Size(96, 22)
        Me.InserisciArticolo.TabIndex = 0
        Me.InserisciArticolo.TabStop = False
        Me.InserisciArticolo.Text = "Inserisci"
        Me.InserisciArticolo.UseVisualStyleBackColor = True
        '
        'AggiungiArticolo
        '
        Me.AggiungiArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiungiArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiungiArticolo.Location = New System.Drawing.Point(102, 6)
        Me.AggiungiArticolo.Name = "AggiungiArticolo"
        Me.AggiungiArticolo.Size = New System.Drawing.Size(96, 22)
        Me.AggiungiArticolo.TabIndex = 1
        Me.AggiungiArticolo.TabStop = False
        Me.AggiungiArticolo.Text = "Aggiungi"
        Me.AggiungiArticolo.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.NascondiPrezzoDiAcquisto)
        Me.GroupBox7.Controls.Add(Me.QtaInserimentoArticoloInGriglia)
        Me.GroupBox7.Controls.Add(Me.Label69)
        Me.GroupBox7.Location = New System.Drawing.Point(818, 122)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(201, 30)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        '
        'NascondiPrezzoDiAcquisto
        '
        Me.NascondiPrezzoDiAcquisto.AutoSize = True
        Me.NascondiPrezzoDiAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NascondiPrezzoDiAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NascondiPrezzoDiAcquisto.ForeColor = System.Drawing.Color.DimGray
        Me.NascondiPrezzoDiAcquisto.Location = New System.Drawing.Point(96, 9)
        Me.NascondiPrezzoDiAcquisto.Name = "NascondiPrezzoDiAcquisto"
        Me.NascondiPrezzoDiAcquisto.Size = New System.Drawing.Size(103, 19)
        Me.NascondiPrezzoDiAcquisto.TabIndex = 1
        Me.NascondiPrezzoDiAcquisto.TabStop = False
        Me.NascondiPrezzoDiAcquisto.Text = "Nascondi acq."
        Me.NascondiPrezzoDiAcquisto.UseVisualStyleBackColor = True
        '
        'QtaInserimentoArticoloInGriglia
        '
        Me.QtaInserimentoArticoloInGriglia.BackColor = System.Drawing.Color.White
        Me.QtaInserimentoArticoloInGriglia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QtaInserimentoArticoloInGriglia.Location = New System.Drawing.Point(40, 6)
        Me.QtaInserimentoArticoloInGriglia.Name = "QtaInserimentoArticoloInGriglia"
        Me.QtaInserimentoArticoloInGriglia.Size = New System.Drawing.Size(52, 21)
        Me.QtaInserimentoArticoloInGriglia.TabIndex = 0
        Me.QtaInserimentoArticoloInGriglia.TabStop = False
        Me.QtaInserimentoArticoloInGriglia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Gray
        Me.Label69.Location = New System.Drawing.Point(3, 9)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(36, 18)
        Me.Label69.TabIndex = 2
        Me.Label69.Text = "Q.tà"
        '
        'GroupBox8
        '

    End Sub

End Class
