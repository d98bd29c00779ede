<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_InterventiProgrammati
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_InterventiProgrammati))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaModifiche = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaSituazioneInterventi = New System.Windows.Forms.ToolStripMenuItem()
        Me.CancellaTuttiGliInterventiProgrammati = New System.Windows.Forms.ToolStripMenuItem()
        Me.Programmazioni = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.IndiceIntervento = New System.Windows.Forms.TextBox()
        Me.GrigliaInterventi = New BelneNix.DataGridViewEnterChangeCellAndNotRow()
        Me.GrigliaProgrammazioniTMP = New System.Windows.Forms.DataGridView()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.IndiceRagioneSociale = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.RagioneSociale = New System.Windows.Forms.ComboBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Stato = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GrigliaInterventiTMP = New System.Windows.Forms.DataGridView()
        Me.Cerca = New System.Windows.Forms.Button()
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Anno = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Mese = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DescrizioneIntervento = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ResetCampi = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TimerStampa = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GrigliaInterventi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaProgrammazioniTMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.GrigliaInterventiTMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(684, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(516, 43)
        Me.LabelMenuTitolo.TabIndex = 304
        Me.LabelMenuTitolo.Text = "» interventi programmati ..."
        Me.LabelMenuTitolo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 303
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Esporta, Me.SalvaModifiche, Me.AggiornaSituazioneInterventi, Me.CancellaTuttiGliInterventiProgrammati, Me.Programmazioni})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 302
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
        'Esporta
        '
        Me.Esporta.AutoSize = False
        Me.Esporta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Esporta.ForeColor = System.Drawing.Color.Black
        Me.Esporta.Image = CType(resources.GetObject("Esporta.Image"), System.Drawing.Image)
        Me.Esporta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Esporta.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Esporta.Name = "Esporta"
        Me.Esporta.Size = New System.Drawing.Size(70, 50)
        Me.Esporta.Text = "Esporta"
        Me.Esporta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Esporta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SalvaModifiche
        '
        Me.SalvaModifiche.AutoSize = False
        Me.SalvaModifiche.Enabled = False
        Me.SalvaModifiche.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalvaModifiche.ForeColor = System.Drawing.Color.Black
        Me.SalvaModifiche.Image = CType(resources.GetObject("SalvaModifiche.Image"), System.Drawing.Image)
        Me.SalvaModifiche.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SalvaModifiche.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalvaModifiche.Name = "SalvaModifiche"
        Me.SalvaModifiche.Size = New System.Drawing.Size(110, 50)
        Me.SalvaModifiche.Text = "Salva Modifiche"
        Me.SalvaModifiche.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalvaModifiche.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AggiornaSituazioneInterventi
        '
        Me.AggiornaSituazioneInterventi.AutoSize = False
        Me.AggiornaSituazioneInterventi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiornaSituazioneInterventi.ForeColor = System.Drawing.Color.Black
        Me.AggiornaSituazioneInterventi.Image = CType(resources.GetObject("AggiornaSituazioneInterventi.Image"), System.Drawing.Image)
        Me.AggiornaSituazioneInterventi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AggiornaSituazioneInterventi.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.AggiornaSituazioneInterventi.Name = "AggiornaSituazioneInterventi"
        Me.AggiornaSituazioneInterventi.Size = New System.Drawing.Size(120, 50)
        Me.AggiornaSituazioneInterventi.Text = "Aggiorna Interventi"
        Me.AggiornaSituazioneInterventi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.AggiornaSituazioneInterventi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CancellaTuttiGliInterventiProgrammati
        '
        Me.CancellaTuttiGliInterventiProgrammati.AutoSize = False
        Me.CancellaTuttiGliInterventiProgrammati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaTuttiGliInterventiProgrammati.ForeColor = System.Drawing.Color.Black
        Me.CancellaTuttiGliInterventiProgrammati.Image = CType(resources.GetObject("CancellaTuttiGliInterventiProgrammati.Image"), System.Drawing.Image)
        Me.CancellaTuttiGliInterventiProgrammati.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancellaTuttiGliInterventiProgrammati.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CancellaTuttiGliInterventiProgrammati.Name = "CancellaTuttiGliInterventiProgrammati"
        Me.CancellaTuttiGliInterventiProgrammati.Size = New System.Drawing.Size(80, 50)
        Me.CancellaTuttiGliInterventiProgrammati.Text = "Cancella"
        Me.CancellaTuttiGliInterventiProgrammati.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancellaTuttiGliInterventiProgrammati.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Programmazioni
        '
        Me.Programmazioni.AutoSize = False
        Me.Programmazioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Programmazioni.ForeColor = System.Drawing.Color.Black
        Me.Programmazioni.Image = CType(resources.GetObject("Programmazioni.Image"), System.Drawing.Image)
        Me.Programmazioni.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Programmazioni.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Programmazioni.Name = "Programmazioni"
        Me.Programmazioni.Size = New System.Drawing.Size(120, 50)
        Me.Programmazioni.Text = "Programmazioni"
        Me.Programmazioni.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Programmazioni.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.IndiceIntervento)
        Me.GroupBox3.Controls.Add(Me.GrigliaInterventi)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox3.Location = New System.Drawing.Point(286, 54)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(973, 627)
        Me.GroupBox3.TabIndex = 363
        Me.GroupBox3.TabStop = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(909, 44)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(45, 34)
        Me.PulsantePerImmagine.TabIndex = 270
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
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
        Me.Label6.Size = New System.Drawing.Size(969, 15)
        Me.Label6.TabIndex = 268
        Me.Label6.Text = "Interventi"
        '
        'IndiceIntervento
        '
        Me.IndiceIntervento.BackColor = System.Drawing.SystemColors.Info
        Me.IndiceIntervento.Location = New System.Drawing.Point(864, 44)
        Me.IndiceIntervento.Name = "IndiceIntervento"
        Me.IndiceIntervento.Size = New System.Drawing.Size(39, 21)
        Me.IndiceIntervento.TabIndex = 148
        Me.IndiceIntervento.Visible = False
        '
        'GrigliaInterventi
        '
        Me.GrigliaInterventi.AllowUserToAddRows = False
        Me.GrigliaInterventi.AllowUserToDeleteRows = False
        Me.GrigliaInterventi.AllowUserToResizeColumns = False
        Me.GrigliaInterventi.AllowUserToResizeRows = False
        Me.GrigliaInterventi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaInterventi.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GrigliaInterventi.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaInterventi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaInterventi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaInterventi.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaInterventi.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GrigliaInterventi.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaInterventi.Location = New System.Drawing.Point(2, 25)
        Me.GrigliaInterventi.Name = "GrigliaInterventi"
        Me.GrigliaInterventi.RowHeadersVisible = False
        Me.GrigliaInterventi.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaInterventi.Size = New System.Drawing.Size(969, 599)
        Me.GrigliaInterventi.TabIndex = 269
        Me.GrigliaInterventi.TabStop = False
        '
        'GrigliaProgrammazioniTMP
        '
        Me.GrigliaProgrammazioniTMP.AllowUserToAddRows = False
        Me.GrigliaProgrammazioniTMP.AllowUserToDeleteRows = False
        Me.GrigliaProgrammazioniTMP.AllowUserToResizeColumns = False
        Me.GrigliaProgrammazioniTMP.AllowUserToResizeRows = False
        Me.GrigliaProgrammazioniTMP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaProgrammazioniTMP.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaProgrammazioniTMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaProgrammazioniTMP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaProgrammazioniTMP.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaProgrammazioniTMP.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaProgrammazioniTMP.Location = New System.Drawing.Point(14, 191)
        Me.GrigliaProgrammazioniTMP.Name = "GrigliaProgrammazioniTMP"
        Me.GrigliaProgrammazioniTMP.RowHeadersVisible = False
        Me.GrigliaProgrammazioniTMP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaProgrammazioniTMP.Size = New System.Drawing.Size(209, 74)
        Me.GrigliaProgrammazioniTMP.TabIndex = 271
        Me.GrigliaProgrammazioniTMP.TabStop = False
        Me.GrigliaProgrammazioniTMP.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.IndiceRagioneSociale)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Controls.Add(Me.RagioneSociale)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(5, 54)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(277, 51)
        Me.GroupBox7.TabIndex = 364
        Me.GroupBox7.TabStop = False
        '
        'IndiceRagioneSociale
        '
        Me.IndiceRagioneSociale.BackColor = System.Drawing.Color.White
        Me.IndiceRagioneSociale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IndiceRagioneSociale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IndiceRagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndiceRagioneSociale.FormattingEnabled = True
        Me.IndiceRagioneSociale.IntegralHeight = False
        Me.IndiceRagioneSociale.Location = New System.Drawing.Point(163, 19)
        Me.IndiceRagioneSociale.Name = "IndiceRagioneSociale"
        Me.IndiceRagioneSociale.Size = New System.Drawing.Size(47, 23)
        Me.IndiceRagioneSociale.TabIndex = 269
        Me.IndiceRagioneSociale.TabStop = False
        Me.IndiceRagioneSociale.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(2, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(273, 15)
        Me.Label8.TabIndex = 266
        Me.Label8.Text = "Ragione Sociale"
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.Color.White
        Me.RagioneSociale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RagioneSociale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.FormattingEnabled = True
        Me.RagioneSociale.IntegralHeight = False
        Me.RagioneSociale.Location = New System.Drawing.Point(2, 25)
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(273, 23)
        Me.RagioneSociale.TabIndex = 267
        Me.RagioneSociale.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label7)
        Me.GroupBox10.Controls.Add(Me.Stato)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(5, 101)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(277, 51)
        Me.GroupBox10.TabIndex = 366
        Me.GroupBox10.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(2, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(273, 15)
        Me.Label7.TabIndex = 266
        Me.Label7.Text = "Stato"
        '
        'Stato
        '
        Me.Stato.BackColor = System.Drawing.Color.White
        Me.Stato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Stato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stato.FormattingEnabled = True
        Me.Stato.IntegralHeight = False
        Me.Stato.Items.AddRange(New Object() {"Tutti", "Da Fissare", "Fissato"})
        Me.Stato.Location = New System.Drawing.Point(2, 25)
        Me.Stato.Name = "Stato"
        Me.Stato.Size = New System.Drawing.Size(273, 23)
        Me.Stato.TabIndex = 267
        Me.Stato.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.GrigliaProgrammazioniTMP)
        Me.GroupBox9.Controls.Add(Me.GrigliaInterventiTMP)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(5, 272)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(277, 409)
        Me.GroupBox9.TabIndex = 365
        Me.GroupBox9.TabStop = False
        '
        'GrigliaInterventiTMP
        '
        Me.GrigliaInterventiTMP.AllowUserToAddRows = False
        Me.GrigliaInterventiTMP.AllowUserToDeleteRows = False
        Me.GrigliaInterventiTMP.AllowUserToResizeColumns = False
        Me.GrigliaInterventiTMP.AllowUserToResizeRows = False
        Me.GrigliaInterventiTMP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaInterventiTMP.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaInterventiTMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaInterventiTMP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaInterventiTMP.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaInterventiTMP.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaInterventiTMP.Location = New System.Drawing.Point(14, 97)
        Me.GrigliaInterventiTMP.Name = "GrigliaInterventiTMP"
        Me.GrigliaInterventiTMP.RowHeadersVisible = False
        Me.GrigliaInterventiTMP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaInterventiTMP.Size = New System.Drawing.Size(165, 60)
        Me.GrigliaInterventiTMP.TabIndex = 272
        Me.GrigliaInterventiTMP.TabStop = False
        Me.GrigliaInterventiTMP.Visible = False
        '
        'Cerca
        '
        Me.Cerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cerca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cerca.Image = CType(resources.GetObject("Cerca.Image"), System.Drawing.Image)
        Me.Cerca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Cerca.Location = New System.Drawing.Point(1, 8)
        Me.Cerca.Name = "Cerca"
        Me.Cerca.Size = New System.Drawing.Size(246, 25)
        Me.Cerca.TabIndex = 358
        Me.Cerca.TabStop = False
        Me.Cerca.Text = "Cerca"
        Me.Cerca.UseVisualStyleBackColor = True
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Anno)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Mese)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 148)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(277, 51)
        Me.GroupBox1.TabIndex = 367
        Me.GroupBox1.TabStop = False
        '
        'Anno
        '
        Me.Anno.BackColor = System.Drawing.Color.White
        Me.Anno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Anno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anno.FormattingEnabled = True
        Me.Anno.IntegralHeight = False
        Me.Anno.Location = New System.Drawing.Point(178, 25)
        Me.Anno.Name = "Anno"
        Me.Anno.Size = New System.Drawing.Size(97, 23)
        Me.Anno.TabIndex = 268
        Me.Anno.TabStop = False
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
        Me.Label1.Size = New System.Drawing.Size(273, 15)
        Me.Label1.TabIndex = 266
        Me.Label1.Text = "Mese                                               / Anno"
        '
        'Mese
        '
        Me.Mese.BackColor = System.Drawing.Color.White
        Me.Mese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Mese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Mese.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mese.FormattingEnabled = True
        Me.Mese.IntegralHeight = False
        Me.Mese.Items.AddRange(New Object() {"", "Gennaio", "Febbraio", "Marzo", "Aprile", "Maggio", "Giugno", "Luglio", "Agosto", "Settembre", "Ottobre", "Novembre", "Dicembre"})
        Me.Mese.Location = New System.Drawing.Point(2, 25)
        Me.Mese.Name = "Mese"
        Me.Mese.Size = New System.Drawing.Size(175, 23)
        Me.Mese.TabIndex = 267
        Me.Mese.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.DescrizioneIntervento)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 195)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(277, 51)
        Me.GroupBox2.TabIndex = 368
        Me.GroupBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(2, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(273, 15)
        Me.Label2.TabIndex = 266
        Me.Label2.Text = "Descrizione Intervento"
        '
        'DescrizioneIntervento
        '
        Me.DescrizioneIntervento.BackColor = System.Drawing.Color.White
        Me.DescrizioneIntervento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DescrizioneIntervento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DescrizioneIntervento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneIntervento.FormattingEnabled = True
        Me.DescrizioneIntervento.IntegralHeight = False
        Me.DescrizioneIntervento.Items.AddRange(New Object() {"", "Da Fissare", "Fissato"})
        Me.DescrizioneIntervento.Location = New System.Drawing.Point(2, 25)
        Me.DescrizioneIntervento.Name = "DescrizioneIntervento"
        Me.DescrizioneIntervento.Size = New System.Drawing.Size(273, 23)
        Me.DescrizioneIntervento.TabIndex = 267
        Me.DescrizioneIntervento.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ResetCampi)
        Me.GroupBox4.Controls.Add(Me.Cerca)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(5, 241)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(277, 35)
        Me.GroupBox4.TabIndex = 369
        Me.GroupBox4.TabStop = False
        '
        'ResetCampi
        '
        Me.ResetCampi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResetCampi.Image = CType(resources.GetObject("ResetCampi.Image"), System.Drawing.Image)
        Me.ResetCampi.Location = New System.Drawing.Point(246, 8)
        Me.ResetCampi.Name = "ResetCampi"
        Me.ResetCampi.Size = New System.Drawing.Size(30, 25)
        Me.ResetCampi.TabIndex = 359
        Me.ResetCampi.TabStop = False
        Me.ResetCampi.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'TimerStampa
        '
        Me.TimerStampa.Interval = 1000
        '
        'F_InterventiProgrammati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox9)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_InterventiProgrammati"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Interventi Programmati"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.GrigliaInterventi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaProgrammazioniTMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.GrigliaInterventiTMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiornaSituazioneInterventi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents IndiceIntervento As System.Windows.Forms.TextBox
    Friend WithEvents GrigliaInterventi As DataGridViewEnterChangeCellAndNotRow
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents IndiceRagioneSociale As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Stato As System.Windows.Forms.ComboBox
    Friend WithEvents RagioneSociale As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents Programmazioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaModifiche As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents Cerca As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Anno As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Mese As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DescrizioneIntervento As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ResetCampi As System.Windows.Forms.Button
    Friend WithEvents TimerStampa As System.Windows.Forms.Timer
    Friend WithEvents CancellaTuttiGliInterventiProgrammati As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrigliaProgrammazioniTMP As System.Windows.Forms.DataGridView
    Friend WithEvents GrigliaInterventiTMP As System.Windows.Forms.DataGridView
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
End Class
