Partial Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SchedaArticolo))
        Me.UltimoPrezzoImponibile.BackColor = System.Drawing.Color.White
        Me.UltimoPrezzoImponibile.Checked = True
        Me.UltimoPrezzoImponibile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltimoPrezzoImponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltimoPrezzoImponibile.ForeColor = System.Drawing.Color.Gray
        Me.UltimoPrezzoImponibile.Location = New System.Drawing.Point(263, 30)
        Me.UltimoPrezzoImponibile.Name = "UltimoPrezzoImponibile"
        Me.UltimoPrezzoImponibile.Size = New System.Drawing.Size(49, 19)
        Me.UltimoPrezzoImponibile.TabIndex = 270
        Me.UltimoPrezzoImponibile.TabStop = True
        Me.UltimoPrezzoImponibile.Text = "Imp."
        Me.UltimoPrezzoImponibile.UseVisualStyleBackColor = False
        '
        'UltimoPrezzoIvaInclusa
        '
        Me.UltimoPrezzoIvaInclusa.AutoSize = True
        Me.UltimoPrezzoIvaInclusa.BackColor = System.Drawing.Color.White
        Me.UltimoPrezzoIvaInclusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltimoPrezzoIvaInclusa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltimoPrezzoIvaInclusa.ForeColor = System.Drawing.Color.Gray
        Me.UltimoPrezzoIvaInclusa.Location = New System.Drawing.Point(321, 30)
        Me.UltimoPrezzoIvaInclusa.Name = "UltimoPrezzoIvaInclusa"
        Me.UltimoPrezzoIvaInclusa.Size = New System.Drawing.Size(50, 19)
        Me.UltimoPrezzoIvaInclusa.TabIndex = 268
        Me.UltimoPrezzoIvaInclusa.Text = "Ivato"
        Me.UltimoPrezzoIvaInclusa.UseVisualStyleBackColor = False
        '
        'UltimoPrezzoVendita
        '
        Me.UltimoPrezzoVendita.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltimoPrezzoVendita.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltimoPrezzoVendita.Enabled = False
        Me.UltimoPrezzoVendita.Location = New System.Drawing.Point(131, 28)
        Me.UltimoPrezzoVendita.Multiline = True
        Me.UltimoPrezzoVendita.Name = "UltimoPrezzoVendita"
        Me.UltimoPrezzoVendita.Size = New System.Drawing.Size(128, 23)
        Me.UltimoPrezzoVendita.TabIndex = 18
        Me.UltimoPrezzoVendita.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UltimoPrezzoAcquisto
        '
        Me.UltimoPrezzoAcquisto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltimoPrezzoAcquisto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UltimoPrezzoAcquisto.Enabled = False
        Me.UltimoPrezzoAcquisto.Location = New System.Drawing.Point(2, 28)
        Me.UltimoPrezzoAcquisto.Multiline = True
        Me.UltimoPrezzoAcquisto.Name = "UltimoPrezzoAcquisto"
        Me.UltimoPrezzoAcquisto.Size = New System.Drawing.Size(128, 23)
        Me.UltimoPrezzoAcquisto.TabIndex = 16
        Me.UltimoPrezzoAcquisto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Allegati, Me.SalvaArticolo, Me.CancellaArticolo, Me.NuovoArticolo, Me.Ricerca, Me.DuplicaArticolo, Me.Movimenti, Me.Etichette})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1274, 50)
        Me.MenuStrip2.TabIndex = 279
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
        'Allegati
        '
        Me.Allegati.AutoSize = False
        Me.Allegati.Enabled = False
        Me.Allegati.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Allegati.ForeColor = System.Drawing.Color.Black
        Me.Allegati.Image = CType(resources.GetObject("Allegati.Image"), System.Drawing.Image)
        Me.Allegati.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Allegati.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Allegati.Name = "Allegati"
        Me.Allegati.Size = New System.Drawing.Size(80, 50)
        Me.Allegati.Text = "Allegati ..."
        Me.Allegati.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Allegati.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SalvaArticolo
        '
        Me.SalvaArticolo.AutoSize = False
        Me.SalvaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalvaArticolo.ForeColor = System.Drawing.Color.Black
        Me.SalvaArticolo.Image = CType(resources.GetObject("SalvaArticolo.Image"), System.Drawing.Image)
        Me.SalvaArticolo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SalvaArticolo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalvaArticolo.Name = "SalvaArticolo"
        Me.SalvaArticolo.Size = New System.Drawing.Size(80, 50)
        Me.SalvaArticolo.Text = "Crea"
        Me.SalvaArticolo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalvaArticolo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CancellaArticolo
        '
        Me.CancellaArticolo.AutoSize = False
        Me.CancellaArticolo.Enabled = False
        Me.CancellaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaArticolo.ForeColor = System.Drawing.Color.Black
        Me.CancellaArticolo.Image = CType(resources.GetObject("CancellaArticolo.Image"), System.Drawing.Image)
        Me.CancellaArticolo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancellaArticolo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CancellaArticolo.Name = "CancellaArticolo"
        Me.CancellaArticolo.Size = New System.Drawing.Size(80, 50)
        Me.CancellaArticolo.Text = "Cancella"
        Me.CancellaArticolo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancellaArticolo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'NuovoArticolo
        '
        Me.NuovoArticolo.AutoSize = False
        Me.NuovoArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NuovoArticolo.ForeColor = System.Drawing.Color.Black
        Me.NuovoArticolo.Image = CType(resources.GetObject("NuovoArticolo.Image"), System.Drawing.Image)
        Me.NuovoArticolo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.NuovoArticolo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NuovoArticolo.Name = "NuovoArticolo"
        Me.NuovoArticolo.Size = New System.Drawing.Size(80, 50)
        Me.NuovoArticolo.Text = "Nuovo"
        Me.NuovoArticolo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.NuovoArticolo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Ricerca
        '
        Me.Ricerca.AutoSize = False
        Me.Ricerca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ricerca.ForeColor = System.Drawing.Color.Black
        Me.Ricerca.Image = CType(resources.GetObject("Ricerca.Image"), System.Drawing.Image)
        Me.Ricerca.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Ricerca.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Ricerca.Name = "Ricerca"
        Me.Ricerca.Size = New System.Drawing.Size(80, 50)
        Me.Ricerca.Text = "Cerca"
        Me.Ricerca.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Ricerca.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'DuplicaArticolo
        '
        Me.DuplicaArticolo.AutoSize = False
        Me.DuplicaArticolo.Enabled = False
        Me.DuplicaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DuplicaArticolo.ForeColor = System.Drawing.Color.Black
        Me.DuplicaArticolo.Image = CType(resources.GetObject("DuplicaArticolo.Image"), System.Drawing.Image)
        Me.DuplicaArticolo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.DuplicaArticolo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DuplicaArticolo.Name = "DuplicaArticolo"
        Me.DuplicaArticolo.Size = New System.Drawing.Size(80, 50)
        Me.DuplicaArticolo.Text = "Duplica"
        Me.DuplicaArticolo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.DuplicaArticolo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Movimenti
        '
        Me.Movimenti.AutoSize = False
        Me.Movimenti.Enabled = False
        Me.Movimenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Movimenti.ForeColor = System.Drawing.Color.Black
        Me.Movimenti.Image = CType(resources.GetObject("Movimenti.Image"), System.Drawing.Image)
        Me.Movimenti.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Movimenti.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Movimenti.Name = "Movimenti"
        Me.Movimenti.Size = New System.Drawing.Size(80, 50)
        Me.Movimenti.Text = "Movimenti"
        Me.Movimenti.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Movimenti.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'Etichette
        '
        Me.Etichette.AutoSize = False
        Me.Etichette.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Etichette.ForeColor = System.Drawing.Color.Black
        Me.Etichette.Image = CType(resources.GetObject("Etichette.Image"), System.Drawing.Image)
        Me.Etichette.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Etichette.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Etichette.Name = "Etichette"
        Me.Etichette.Size = New System.Drawing.Size(80, 50)
        Me.Etichette.Text = "Etichette"
        Me.Etichette.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Etichette.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ImmagineAllegati1
        '
        Me.ImmagineAllegati1.Image = CType(resources.GetObject("ImmagineAllegati1.Image"), System.Drawing.Image)
        Me.ImmagineAllegati1.Location = New System.Drawing.Point(741, 12)
        Me.ImmagineAllegati1.Name = "ImmagineAllegati1"
        Me.ImmagineAllegati1.Size = New System.Drawing.Size(32, 32)
        Me.ImmagineAllegati1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegati1.TabIndex = 303
        Me.ImmagineAllegati1.TabStop = False
        Me.ImmagineAllegati1.Visible = False
        '
        'ImmagineAllegati
        '
        Me.ImmagineAllegati.Image = CType(resources.GetObject("ImmagineAllegati.Image"), System.Drawing.Image)
        Me.ImmagineAllegati.Location = New System.Drawing.Point(699, 12)
        Me.ImmagineAllegati.Name = "ImmagineAllegati"
        Me.ImmagineAllegati.Size = New System.Drawing.Size(32, 32)
        Me.ImmagineAllegati.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineAllegati.TabIndex = 300
        Me.ImmagineAllegati.TabStop = False
        Me.ImmagineAllegati.Visible = False
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(868, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(342, 43)
        Me.LabelMenuTitolo.TabIndex = 305
        Me.LabelMenuTitolo.Text = "» scheda articolo ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 306
        '
        'GroupBoxOpzioni
        '
        Me.GroupBoxOpzioni.Controls.Add(Me.Label36)
        Me.GroupBoxOpzioni.Controls.Add(Me.EscludiDaStampaListino)
        Me.GroupBoxOpzioni.Controls.Add(Me.NonMovimentaMagazzino)
        Me.GroupBoxOpzioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxOpzioni.Location = New System.Drawing.Point(570, 91)
        Me.GroupBoxOpzioni.Name = "GroupBoxOpzioni"
        Me.GroupBoxOpzioni.Size = New System.Drawing.Size(206, 68)
        Me.GroupBoxOpzioni.TabIndex = 316
        Me.GroupBoxOpzioni.TabStop = False
        '
        'Label36
        '
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Gray
        Me.Label36.Location = New System.Drawing.Point(2, 9)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(202, 17)
        Me.Label36.TabIndex = 268
        Me.Label36.Text = "Opzioni"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxUltimiPrezzi
        '
        Me.GroupBoxUltimiPrezzi.Controls.Add(Me.Label51)
        Me.GroupBoxUltimiPrezzi.Controls.Add(Me.Label1)
        Me.GroupBoxUltimiPrezzi.Controls.Add(Me.UltimoPrezzoAcquisto)
        Me.GroupBoxUltimiPrezzi.Controls.Add(Me.UltimoPrezzoImponibile)
        Me.GroupBoxUltimiPrezzi.Controls.Add(Me.UltimoPrezzoIvaInclusa)
        Me.GroupBoxUltimiPrezzi.Controls.Add(Me.UltimoPrezzoVendita)
        Me.GroupBoxUltimiPrezzi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxUltimiPrezzi.Location = New System.Drawing.Point(190, 231)
        Me.GroupBoxUltimiPrezzi.Name = "GroupBoxUltimiPrezzi"
        Me.GroupBoxUltimiPrezzi.Size = New System.Drawing.Size(374, 54)
        Me.GroupBoxUltimiPrezzi.TabIndex = 317
        Me.GroupBoxUltimiPrezzi.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(2, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(370, 17)
        Me.Label1.TabIndex = 267
        Me.Label1.Text = "Ultimo Acquisto            /Ultima Vendita"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Panel2)
        Me.GroupBox12.Controls.Add(Me.TextBoxMagazzinoInUso)
        Me.GroupBox12.Controls.Add(Me.Label45)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(570, 154)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(206, 65)
        Me.GroupBox12.TabIndex = 318
        Me.GroupBox12.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Location = New System.Drawing.Point(2, 51)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(202, 11)
        Me.Panel2.TabIndex = 268
        '
        'TextBoxMagazzinoInUso
        '
        Me.TextBoxMagazzinoInUso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMagazzinoInUso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBoxMagazzinoInUso.Enabled = False
        Me.TextBoxMagazzinoInUso.Location = New System.Drawing.Point(2, 27)
        Me.TextBoxMagazzinoInUso.Multiline = True
        Me.TextBoxMagazzinoInUso.Name = "TextBoxMagazzinoInUso"
        Me.TextBoxMagazzinoInUso.Size = New System.Drawing.Size(202, 23)
        Me.TextBoxMagazzinoInUso.TabIndex = 267
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage1)
        Me.TabControl3.Controls.Add(Me.TabPage2)
        Me.TabControl3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.Location = New System.Drawing.Point(782, 61)
        Me.TabControl3.Multiline = True
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(490, 154)
        Me.TabControl3.TabIndex = 319
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBoxCodiciABarre)
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(482, 126)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Codici Aggiuntivi"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBoxCodiciFatturaPA)
        Me.TabPage2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(482, 126)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Codici per Fattura Elettronica"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBoxSpostamentoArticolo
        '
        Me.GroupBoxSpostamentoArticolo.Controls.Add(Me.SpostaArticolo)
        Me.GroupBoxSpostamentoArticolo.Controls.Add(Me.Label25)
        Me.GroupBoxSpostamentoArticolo.Controls.Add(Me.GroupBox8)
        Me.GroupBoxSpostamentoArticolo.Controls.Add(Me.GroupBox6)
        Me.GroupBoxSpostamentoArticolo.Controls.Add(Me.GroupBox9)
        Me.GroupBoxSpostamentoArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSpostamentoArticolo.Location = New System.Drawing.Point(782, 54)
        Me.GroupBoxSpostamentoArticolo.Name = "GroupBoxSpostamentoArticolo"
        Me.GroupBoxSpostamentoArticolo.Size = New System.Drawing.Size(488, 160)
        Me.GroupBoxSpostamentoArticolo.TabIndex = 320
        Me.GroupBoxSpostamentoArticolo.TabStop = False
        Me.GroupBoxSpostamentoArticolo.Visible = False
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Location = New System.Drawing.Point(2, 9)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(484, 17)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "Spostamento Articolo"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.ArticoloAttivo)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(570, 54)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(206, 39)
        Me.GroupBox14.TabIndex = 321
        Me.GroupBox14.TabStop = False
        '
        'GroupBoxImmagine
        '
        Me.GroupBoxImmagine.Controls.Add(Me.Label37)
        Me.GroupBoxImmagine.Controls.Add(Me.Label18)
        Me.GroupBoxImmagine.Controls.Add(Me.PercorsoImmagine)
        Me.GroupBoxImmagine.Controls.Add(Me.CancellaImmagineArticolo)
        Me.GroupBoxImmagine.Controls.Add(Me.SelezionaImmagineArticolo)
        Me.GroupBoxImmagine.Controls.Add(Me.ImmagineArticolo)
        Me.GroupBoxImmagine.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxImmagine.Location = New System.Drawing.Point(782, 540)
        Me.GroupBoxImmagine.Name = "GroupBoxImmagine"
        Me.GroupBoxImmagine.Size = New System.Drawing.Size(488, 152)
        Me.GroupBoxImmagine.TabIndex = 323
        Me.GroupBoxImmagine.TabStop = False
        '
        'Label37
        '
        Me.Label37.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Gray
        Me.Label37.Location = New System.Drawing.Point(2, 9)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(484, 17)
        Me.Label37.TabIndex = 268
        Me.Label37.Text = "Immagine"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxCampoCalcolato
        '
        Me.GroupBoxCampoCalcolato.Controls.Add(Me.Label44)
        Me.GroupBoxCampoCalcolato.Controls.Add(Me.Label43)
        Me.GroupBoxCampoCalcolato.Controls.Add(Me.DicituraAggiuntivaCampoCalcolato)
        Me.GroupBoxCampoCalcolato.Controls.Add(Me.ValoreCampoCalcolato)
        Me.GroupBoxCampoCalcolato.Controls.Add(Me.LabelCampoCalcolato)
        Me.GroupBoxCampoCalcolato.Controls.Add(Me.UMCampoCalcolato)
        Me.GroupBoxCampoCalcolato.Controls.Add(Me.Label38)
        Me.GroupBoxCampoCalcolato.Enabled = False
        Me.GroupBoxCampoCalcolato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxCampoCalcolato.Location = New System.Drawing.Point(4, 589)
        Me.GroupBoxCampoCalcolato.Name = "GroupBoxCampoCalcolato"
        Me.GroupBoxCampoCalcolato.Size = New System.Drawing.Size(284, 103)
        Me.GroupBoxCampoCalcolato.TabIndex = 324
        Me.GroupBoxCampoCalcolato.TabStop = False
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Gray
        Me.Label44.Location = New System.Drawing.Point(104, 78)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(175, 15)
        Me.Label44.TabIndex = 49
        Me.Label44.Text = "(es. ""Valore Alcolometrico 13°"")"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(9, 57)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(96, 15)
        Me.Label43.TabIndex = 48
        Me.Label43.Text = "Dicitura aggiun.:"
        '
        'DicituraAggiuntivaCampoCalcolato
        '
        Me.DicituraAggiuntivaCampoCalcolato.BackColor = System.Drawing.Color.White
        Me.DicituraAggiuntivaCampoCalcolato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DicituraAggiuntivaCampoCalcolato.Location = New System.Drawing.Point(106, 54)
        Me.DicituraAggiuntivaCampoCalcolato.MaxLength = 50
        Me.DicituraAggiuntivaCampoCalcolato.Name = "DicituraAggiuntivaCampoCalcolato"
        Me.DicituraAggiuntivaCampoCalcolato.Size = New System.Drawing.Size(173, 21)
        Me.DicituraAggiuntivaCampoCalcolato.TabIndex = 47
        '
        'ValoreCampoCalcolato
        '
        Me.ValoreCampoCalcolato.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ValoreCampoCalcolato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValoreCampoCalcolato.Location = New System.Drawing.Point(177, 30)
        Me.ValoreCampoCalcolato.MaxLength = 15
        Me.ValoreCampoCalcolato.Multiline = True
        Me.ValoreCampoCalcolato.Name = "ValoreCampoCalcolato"
        Me.ValoreCampoCalcolato.Size = New System.Drawing.Size(102, 23)
        Me.ValoreCampoCalcolato.TabIndex = 46
        Me.ValoreCampoCalcolato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelCampoCalcolato
        '
        Me.LabelCampoCalcolato.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCampoCalcolato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampoCalcolato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampoCalcolato.Location = New System.Drawing.Point(6, 31)
        Me.LabelCampoCalcolato.Name = "LabelCampoCalcolato"
        Me.LabelCampoCalcolato.Size = New System.Drawing.Size(99, 18)
        Me.LabelCampoCalcolato.TabIndex = 45
        Me.LabelCampoCalcolato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UMCampoCalcolato
        '
        Me.UMCampoCalcolato.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UMCampoCalcolato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UMCampoCalcolato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.UMCampoCalcolato.FormattingEnabled = True
        Me.UMCampoCalcolato.IntegralHeight = False
        Me.UMCampoCalcolato.Location = New System.Drawing.Point(106, 30)
        Me.UMCampoCalcolato.Name = "UMCampoCalcolato"
        Me.UMCampoCalcolato.Size = New System.Drawing.Size(70, 23)
        Me.UMCampoCalcolato.TabIndex = 7
        '
        'Label38
        '
        Me.Label38.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label38.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Gray
        Me.Label38.Location = New System.Drawing.Point(2, 9)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(280, 17)
        Me.Label38.TabIndex = 5
        Me.Label38.Text = "Campo Calcolato"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Sconto1Acquisto)
        Me.GroupBox11.Controls.Add(Me.Sconto1Vendita1)
        Me.GroupBox11.Controls.Add(Me.Sconto1Vendita2)
        Me.GroupBox11.Controls.Add(Me.Sconto1Vendita3)
        Me.GroupBox11.Controls.Add(Me.Sconto1Vendita4)
        Me.GroupBox11.Controls.Add(Me.Sconto1Vendita5)
        Me.GroupBox11.Controls.Add(Me.Sconto2Vendita5)
        Me.GroupBox11.Controls.Add(Me.Sconto2Vendita4)
        Me.GroupBox11.Controls.Add(Me.Sconto2Vendita3)
        Me.GroupBox11.Controls.Add(Me.Sconto2Vendita2)
        Me.GroupBox11.Controls.Add(Me.Sconto2Vendita1)
        Me.GroupBox11.Controls.Add(Me.Sconto2Acquisto)
        Me.GroupBox11.Location = New System.Drawing.Point(581, 720)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(172, 232)
        Me.GroupBox11.TabIndex = 325
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Visible = False
        '
        'F_SchedaArticolo
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1274, 696)
        Me.Controls.Add(Me.ImmagineAllegati)
        Me.Controls.Add(Me.ImmagineAllegati1)
        Me.Controls.Add(Me.GroupBox11)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.GroupBoxUltimiAcquisti)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.GroupBoxSpostamentoArticolo)
        Me.Controls.Add(Me.TabControl3)
        Me.Controls.Add(Me.CodiceMagazzinoArrivo)
        Me.Controls.Add(Me.CodiceMagazzinoPartenza)
        Me.Controls.Add(Me.ImmagineNoImage)
        Me.Controls.Add(Me.ImmagineNoPredefinito)
        Me.Controls.Add(Me.ImmaginePredefinito)
        Me.Controls.Add(Me.GroupBoxTipologiaArticolo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxMagazzini)
        Me.Controls.Add(Me.GroupBoxFornitori)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBoxUltimiPrezzi)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBoxCampiRinominabili)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBoxOpzioni)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBoxImmagine)
        Me.Controls.Add(Me.GroupBoxLotti)
        Me.Controls.Add(Me.GroupBoxSeriali)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBoxCampoCalcolato)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "F_SchedaArticolo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scheda Articolo"
        Me.GroupBoxCodiciABarre.ResumeLayout(False)
        Me.GroupBoxCodiciABarre.PerformLayout()
        CType(Me.GrigliaCodiciABarre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxSeriali.ResumeLayout(False)
        CType(Me.GrigliaSerialiDisponibili, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ImmagineImponibileAcquisto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoAcquisto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.ImmagineImponibileVendita1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.ImmagineImponibileVendita2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.ImmagineImponibileVendita3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.ImmagineImponibileVendita4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.ImmagineImponibileVendita5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.ImmagineArticolo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.ImmagineNoPredefinito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmaginePredefinito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTipologiaArticolo.ResumeLayout(False)
        Me.GroupBoxTipologiaArticolo.PerformLayout()
        Me.PanelTipologiaArticolo.ResumeLayout(False)
        Me.PanelTipologiaArticolo.PerformLayout()
        Me.PanelKitProduzione.ResumeLayout(False)
        Me.PanelKitProduzione.PerformLayout()
        Me.GroupBoxFornitori.ResumeLayout(False)
        Me.GroupBoxFornitori.PerformLayout()
        CType(Me.InformazioniPrezziFornitori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaFornitori, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineNoImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaUltimiAcquisti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxUltimiAcquisti.ResumeLayout(False)
        Me.GroupBoxUltimiAcquisti.PerformLayout()
        Me.GroupBoxCodiciFatturaPA.ResumeLayout(False)
        Me.GroupBoxCodiciFatturaPA.PerformLayout()
        CType(Me.GrigliaCodiciFatturaPA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCampiRinominabili.ResumeLayout(False)
        Me.GroupBoxMagazzini.ResumeLayout(False)
        CType(Me.GrigliaMagazzini, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInTuttiIMagazzini.ResumeLayout(False)
        Me.PanelInTuttiIMagazzini.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBoxLotti.ResumeLayout(False)
        Me.GroupBoxLotti.PerformLayout()
        CType(Me.GrigliaLotti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        CType(Me.ImmagineAllegati1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxOpzioni.ResumeLayout(False)
        Me.GroupBoxOpzioni.PerformLayout()
        Me.GroupBoxUltimiPrezzi.ResumeLayout(False)
        Me.GroupBoxUltimiPrezzi.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBoxSpostamentoArticolo.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBoxImmagine.ResumeLayout(False)
        Me.GroupBoxImmagine.PerformLayout()
        Me.GroupBoxCampoCalcolato.ResumeLayout(False)
        Me.GroupBoxCampoCalcolato.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
