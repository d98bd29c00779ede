<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_BancoMagazzino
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
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GrigliaArticoli = New System.Windows.Forms.DataGridView()
        Me.NascondiPrezzoDiAcquisto = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CodiceArticolo = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CodiceDescrizioneRic = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LabelNumeroArticoli = New System.Windows.Forms.Label()
        CType(Me.GrigliaArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrigliaArticoli
        '
        Me.GrigliaArticoli.AllowUserToAddRows = False
        Me.GrigliaArticoli.AllowUserToDeleteRows = False
        Me.GrigliaArticoli.AllowUserToResizeColumns = False
        Me.GrigliaArticoli.AllowUserToResizeRows = False
        Me.GrigliaArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaArticoli.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.GrigliaArticoli.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaArticoli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaArticoli.DefaultCellStyle = DataGridViewCellStyle37
        Me.GrigliaArticoli.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaArticoli.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.GrigliaArticoli.Location = New System.Drawing.Point(2, 8)
        Me.GrigliaArticoli.MultiSelect = False
        Me.GrigliaArticoli.Name = "GrigliaArticoli"
        Me.GrigliaArticoli.RowHeadersVisible = False
        Me.GrigliaArticoli.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaArticoli.Size = New System.Drawing.Size(860, 467)
        Me.GrigliaArticoli.TabIndex = 2
        Me.GrigliaArticoli.TabStop = False
        '
        'NascondiPrezzoDiAcquisto
        '
        Me.NascondiPrezzoDiAcquisto.AutoSize = True
        Me.NascondiPrezzoDiAcquisto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NascondiPrezzoDiAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NascondiPrezzoDiAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NascondiPrezzoDiAcquisto.Location = New System.Drawing.Point(673, 9)
        Me.NascondiPrezzoDiAcquisto.Name = "NascondiPrezzoDiAcquisto"
        Me.NascondiPrezzoDiAcquisto.Size = New System.Drawing.Size(187, 19)
        Me.NascondiPrezzoDiAcquisto.TabIndex = 3
        Me.NascondiPrezzoDiAcquisto.Text = "Nascondi Prezzo di Acquisto"
        Me.NascondiPrezzoDiAcquisto.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CodiceArticolo)
        Me.GroupBox1.Controls.Add(Me.GrigliaArticoli)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(865, 478)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceArticolo.Location = New System.Drawing.Point(342, 229)
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.Size = New System.Drawing.Size(180, 21)
        Me.CodiceArticolo.TabIndex = 4
        Me.CodiceArticolo.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CodiceDescrizioneRic)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(864, 32)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'CodiceDescrizioneRic
        '
        Me.CodiceDescrizioneRic.BackColor = System.Drawing.Color.White
        Me.CodiceDescrizioneRic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDescrizioneRic.Location = New System.Drawing.Point(2, 8)
        Me.CodiceDescrizioneRic.Name = "CodiceDescrizioneRic"
        Me.CodiceDescrizioneRic.Size = New System.Drawing.Size(860, 21)
        Me.CodiceDescrizioneRic.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LabelNumeroArticoli)
        Me.GroupBox3.Controls.Add(Me.NascondiPrezzoDiAcquisto)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 504)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(864, 31)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        '
        'LabelNumeroArticoli
        '
        Me.LabelNumeroArticoli.AutoSize = True
        Me.LabelNumeroArticoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumeroArticoli.ForeColor = System.Drawing.Color.Gray
        Me.LabelNumeroArticoli.Location = New System.Drawing.Point(4, 10)
        Me.LabelNumeroArticoli.Name = "LabelNumeroArticoli"
        Me.LabelNumeroArticoli.Size = New System.Drawing.Size(154, 15)
        Me.LabelNumeroArticoli.TabIndex = 4
        Me.LabelNumeroArticoli.Text = "Numero Articoli visualizzati:"
        '
        'F_BancoMagazzino
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(870, 538)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(886, 577)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(886, 577)
        Me.Name = "F_BancoMagazzino"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Magazzino"
        CType(Me.GrigliaArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrigliaArticoli As DataGridView
    Friend WithEvents NascondiPrezzoDiAcquisto As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents CodiceDescrizioneRic As TextBox
    Friend WithEvents CodiceArticolo As TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelNumeroArticoli As System.Windows.Forms.Label
End Class
