<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_LogOperazioni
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_LogOperazioni))
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.LabelElencoOperazioni = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ResetCampi = New System.Windows.Forms.Button
        Me.LabelDescrizione = New System.Windows.Forms.Label
        Me.Descrizione = New System.Windows.Forms.TextBox
        Me.NomeComputer = New System.Windows.Forms.ComboBox
        Me.LabelData = New System.Windows.Forms.Label
        Me.Data = New System.Windows.Forms.TextBox
        Me.Utente = New System.Windows.Forms.ComboBox
        Me.Griglia = New System.Windows.Forms.DataGridView
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.TimerProgressBarEsportazione = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem
        Me.Esporta = New System.Windows.Forms.ToolStripMenuItem
        Me.CancellaLog = New System.Windows.Forms.ToolStripMenuItem
        Me.TipologieMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.DisabilitaLog = New System.Windows.Forms.ToolStripMenuItem
        Me.LogGenerico = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar
        Me.LabelMenuTitolo = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelElencoOperazioni
        '
        Me.LabelElencoOperazioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelElencoOperazioni.AutoSize = True
        Me.LabelElencoOperazioni.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelElencoOperazioni.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelElencoOperazioni.Location = New System.Drawing.Point(1, 679)
        Me.LabelElencoOperazioni.Name = "LabelElencoOperazioni"
        Me.LabelElencoOperazioni.Size = New System.Drawing.Size(165, 13)
        Me.LabelElencoOperazioni.TabIndex = 1
        Me.LabelElencoOperazioni.Text = "Elenco operazioni effettuate ..."
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ResetCampi)
        Me.GroupBox1.Controls.Add(Me.LabelDescrizione)
        Me.GroupBox1.Controls.Add(Me.Descrizione)
        Me.GroupBox1.Controls.Add(Me.NomeComputer)
        Me.GroupBox1.Controls.Add(Me.LabelData)
        Me.GroupBox1.Controls.Add(Me.Data)
        Me.GroupBox1.Controls.Add(Me.Utente)
        Me.GroupBox1.Controls.Add(Me.Griglia)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1267, 624)
        Me.GroupBox1.TabIndex = 265
        Me.GroupBox1.TabStop = False
        '
        'ResetCampi
        '
        Me.ResetCampi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetCampi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResetCampi.Image = CType(resources.GetObject("ResetCampi.Image"), System.Drawing.Image)
        Me.ResetCampi.Location = New System.Drawing.Point(1233, 7)
        Me.ResetCampi.Name = "ResetCampi"
        Me.ResetCampi.Size = New System.Drawing.Size(33, 25)
        Me.ResetCampi.TabIndex = 561
        Me.ResetCampi.UseVisualStyleBackColor = True
        '
        'LabelDescrizione
        '
        Me.LabelDescrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizione.BackColor = System.Drawing.Color.White
        Me.LabelDescrizione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizione.ForeColor = System.Drawing.Color.Silver
        Me.LabelDescrizione.Location = New System.Drawing.Point(438, 9)
        Me.LabelDescrizione.Name = "LabelDescrizione"
        Me.LabelDescrizione.Size = New System.Drawing.Size(793, 21)
        Me.LabelDescrizione.TabIndex = 560
        Me.LabelDescrizione.Text = "Descrizione ..."
        Me.LabelDescrizione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Descrizione
        '
        Me.Descrizione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Descrizione.BackColor = System.Drawing.Color.White
        Me.Descrizione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descrizione.Location = New System.Drawing.Point(436, 8)
        Me.Descrizione.Multiline = True
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Size = New System.Drawing.Size(797, 23)
        Me.Descrizione.TabIndex = 559
        '
        'NomeComputer
        '
        Me.NomeComputer.BackColor = System.Drawing.Color.White
        Me.NomeComputer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NomeComputer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NomeComputer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeComputer.FormattingEnabled = True
        Me.NomeComputer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.NomeComputer.IntegralHeight = False
        Me.NomeComputer.ItemHeight = 15
        Me.NomeComputer.Location = New System.Drawing.Point(290, 8)
        Me.NomeComputer.MaxLength = 255
        Me.NomeComputer.Name = "NomeComputer"
        Me.NomeComputer.Size = New System.Drawing.Size(145, 23)
        Me.NomeComputer.TabIndex = 558
        '
        'LabelData
        '
        Me.LabelData.BackColor = System.Drawing.Color.White
        Me.LabelData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelData.ForeColor = System.Drawing.Color.Silver
        Me.LabelData.Location = New System.Drawing.Point(4, 9)
        Me.LabelData.Name = "LabelData"
        Me.LabelData.Size = New System.Drawing.Size(143, 21)
        Me.LabelData.TabIndex = 557
        Me.LabelData.Text = "Data ..."
        Me.LabelData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Data
        '
        Me.Data.BackColor = System.Drawing.Color.White
        Me.Data.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data.Location = New System.Drawing.Point(2, 8)
        Me.Data.Multiline = True
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(146, 23)
        Me.Data.TabIndex = 556
        '
        'Utente
        '
        Me.Utente.BackColor = System.Drawing.Color.White
        Me.Utente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Utente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Utente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Utente.FormattingEnabled = True
        Me.Utente.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Utente.IntegralHeight = False
        Me.Utente.ItemHeight = 15
        Me.Utente.Location = New System.Drawing.Point(149, 8)
        Me.Utente.MaxLength = 255
        Me.Utente.Name = "Utente"
        Me.Utente.Size = New System.Drawing.Size(140, 23)
        Me.Utente.TabIndex = 554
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
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle21
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 32)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Gray
        Me.Griglia.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.Griglia.RowTemplate.Height = 20
        Me.Griglia.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(1263, 589)
        Me.Griglia.TabIndex = 267
        Me.Griglia.TabStop = False
        '
        'TimerProgressBarEsportazione
        '
        Me.TimerProgressBarEsportazione.Interval = 1000
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Esporta, Me.CancellaLog, Me.TipologieMenu, Me.LogGenerico})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1274, 50)
        Me.MenuStrip2.TabIndex = 283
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
        'CancellaLog
        '
        Me.CancellaLog.AutoSize = False
        Me.CancellaLog.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaLog.ForeColor = System.Drawing.Color.Black
        Me.CancellaLog.Image = CType(resources.GetObject("CancellaLog.Image"), System.Drawing.Image)
        Me.CancellaLog.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancellaLog.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CancellaLog.Name = "CancellaLog"
        Me.CancellaLog.Size = New System.Drawing.Size(80, 50)
        Me.CancellaLog.Text = "Cancella"
        Me.CancellaLog.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancellaLog.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TipologieMenu
        '
        Me.TipologieMenu.AutoSize = False
        Me.TipologieMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DisabilitaLog})
        Me.TipologieMenu.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipologieMenu.ForeColor = System.Drawing.Color.Black
        Me.TipologieMenu.Image = CType(resources.GetObject("TipologieMenu.Image"), System.Drawing.Image)
        Me.TipologieMenu.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.TipologieMenu.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TipologieMenu.Name = "TipologieMenu"
        Me.TipologieMenu.Size = New System.Drawing.Size(80, 50)
        Me.TipologieMenu.Text = "Opzioni"
        Me.TipologieMenu.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TipologieMenu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'DisabilitaLog
        '
        Me.DisabilitaLog.Name = "DisabilitaLog"
        Me.DisabilitaLog.Size = New System.Drawing.Size(201, 22)
        Me.DisabilitaLog.Text = "Disattiva log operazioni"
        '
        'LogGenerico
        '
        Me.LogGenerico.AutoSize = False
        Me.LogGenerico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogGenerico.ForeColor = System.Drawing.Color.Black
        Me.LogGenerico.Image = CType(resources.GetObject("LogGenerico.Image"), System.Drawing.Image)
        Me.LogGenerico.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LogGenerico.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LogGenerico.Name = "LogGenerico"
        Me.LogGenerico.Size = New System.Drawing.Size(90, 50)
        Me.LogGenerico.Text = "Log Generale"
        Me.LogGenerico.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.LogGenerico.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 297
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(889, 3)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(322, 43)
        Me.LabelMenuTitolo.TabIndex = 298
        Me.LabelMenuTitolo.Text = "» log operazioni ..."
        '
        'F_LogOperazioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1274, 696)
        Me.Controls.Add(Me.LabelElencoOperazioni)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_LogOperazioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Log"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelElencoOperazioni As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents Utente As System.Windows.Forms.ComboBox
    Friend WithEvents LabelData As System.Windows.Forms.Label
    Friend WithEvents Data As System.Windows.Forms.TextBox
    Friend WithEvents LabelDescrizione As System.Windows.Forms.Label
    Friend WithEvents Descrizione As System.Windows.Forms.TextBox
    Friend WithEvents NomeComputer As System.Windows.Forms.ComboBox
    Friend WithEvents ResetCampi As System.Windows.Forms.Button
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents TipologieMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisabilitaLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogGenerico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
End Class
