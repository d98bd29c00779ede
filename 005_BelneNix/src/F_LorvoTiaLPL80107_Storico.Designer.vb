<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_LorvoTiaLPL80107_Storico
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_LorvoTiaLPL80107_Storico))
        Me.ProgressBarMenu = New System.Windows.Forms.ProgressBar()
        Me.LabelMenuTitolo = New System.Windows.Forms.Label()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxElencoArticoli = New System.Windows.Forms.GroupBox()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.CommessaStorico = New System.Windows.Forms.TextBox()
        Me.IndiceCommessaStorico = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GrigliaStoricoLavorazioni = New System.Windows.Forms.DataGridView()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBoxElencoArticoli.SuspendLayout()
        CType(Me.GrigliaStoricoLavorazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-6, 51)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(1276, 6)
        Me.ProgressBarMenu.TabIndex = 306
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(811, 4)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(390, 43)
        Me.LabelMenuTitolo.TabIndex = 305
        Me.LabelMenuTitolo.Text = "» storico commesse ..."
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1264, 50)
        Me.MenuStrip2.TabIndex = 304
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
        'GroupBoxElencoArticoli
        '
        Me.GroupBoxElencoArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxElencoArticoli.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBoxElencoArticoli.Controls.Add(Me.CommessaStorico)
        Me.GroupBoxElencoArticoli.Controls.Add(Me.IndiceCommessaStorico)
        Me.GroupBoxElencoArticoli.Controls.Add(Me.Label18)
        Me.GroupBoxElencoArticoli.Controls.Add(Me.GrigliaStoricoLavorazioni)
        Me.GroupBoxElencoArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxElencoArticoli.Location = New System.Drawing.Point(5, 55)
        Me.GroupBoxElencoArticoli.Name = "GroupBoxElencoArticoli"
        Me.GroupBoxElencoArticoli.Size = New System.Drawing.Size(1255, 628)
        Me.GroupBoxElencoArticoli.TabIndex = 307
        Me.GroupBoxElencoArticoli.TabStop = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(611, 301)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 565
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'CommessaStorico
        '
        Me.CommessaStorico.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CommessaStorico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommessaStorico.Location = New System.Drawing.Point(7, 104)
        Me.CommessaStorico.MaxLength = 255
        Me.CommessaStorico.Name = "CommessaStorico"
        Me.CommessaStorico.Size = New System.Drawing.Size(76, 21)
        Me.CommessaStorico.TabIndex = 564
        Me.CommessaStorico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CommessaStorico.Visible = False
        '
        'IndiceCommessaStorico
        '
        Me.IndiceCommessaStorico.BackColor = System.Drawing.Color.Red
        Me.IndiceCommessaStorico.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndiceCommessaStorico.Location = New System.Drawing.Point(7, 77)
        Me.IndiceCommessaStorico.MaxLength = 255
        Me.IndiceCommessaStorico.Name = "IndiceCommessaStorico"
        Me.IndiceCommessaStorico.Size = New System.Drawing.Size(76, 21)
        Me.IndiceCommessaStorico.TabIndex = 563
        Me.IndiceCommessaStorico.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.IndiceCommessaStorico.Visible = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(4, 11)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(1247, 16)
        Me.Label18.TabIndex = 262
        Me.Label18.Text = "Storico Commesse"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GrigliaStoricoLavorazioni
        '
        Me.GrigliaStoricoLavorazioni.AllowUserToAddRows = False
        Me.GrigliaStoricoLavorazioni.AllowUserToDeleteRows = False
        Me.GrigliaStoricoLavorazioni.AllowUserToResizeColumns = False
        Me.GrigliaStoricoLavorazioni.AllowUserToResizeRows = False
        Me.GrigliaStoricoLavorazioni.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaStoricoLavorazioni.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaStoricoLavorazioni.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaStoricoLavorazioni.ColumnHeadersHeight = 24
        Me.GrigliaStoricoLavorazioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrigliaStoricoLavorazioni.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaStoricoLavorazioni.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaStoricoLavorazioni.Location = New System.Drawing.Point(4, 29)
        Me.GrigliaStoricoLavorazioni.MultiSelect = False
        Me.GrigliaStoricoLavorazioni.Name = "GrigliaStoricoLavorazioni"
        Me.GrigliaStoricoLavorazioni.RowHeadersVisible = False
        Me.GrigliaStoricoLavorazioni.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaStoricoLavorazioni.Size = New System.Drawing.Size(1247, 594)
        Me.GrigliaStoricoLavorazioni.TabIndex = 3
        Me.GrigliaStoricoLavorazioni.TabStop = False
        '
        'F_LorvoTiaLPL80107_Storico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.GroupBoxElencoArticoli)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_LorvoTiaLPL80107_Storico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "F_LorvoTiaLPL80107_Storico"
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBoxElencoArticoli.ResumeLayout(False)
        Me.GroupBoxElencoArticoli.PerformLayout()
        CType(Me.GrigliaStoricoLavorazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxElencoArticoli As System.Windows.Forms.GroupBox
    Friend WithEvents CommessaStorico As System.Windows.Forms.TextBox
    Friend WithEvents IndiceCommessaStorico As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GrigliaStoricoLavorazioni As System.Windows.Forms.DataGridView
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
End Class
