<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_UltimiPrezziCliente
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TipoPrezzo = New System.Windows.Forms.TextBox()
        Me.ScontoTEXTSelezionato = New System.Windows.Forms.TextBox()
        Me.Sconto2Selezionato = New System.Windows.Forms.TextBox()
        Me.Sconto1Selezionato = New System.Windows.Forms.TextBox()
        Me.PrezzoSelezionato = New System.Windows.Forms.TextBox()
        Me.CodiceAnagrafica = New System.Windows.Forms.TextBox()
        Me.CodiceArticolo = New System.Windows.Forms.TextBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Anagrafica = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Articolo = New System.Windows.Forms.TextBox()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TipoPrezzo)
        Me.GroupBox4.Controls.Add(Me.ScontoTEXTSelezionato)
        Me.GroupBox4.Controls.Add(Me.Sconto2Selezionato)
        Me.GroupBox4.Controls.Add(Me.Sconto1Selezionato)
        Me.GroupBox4.Controls.Add(Me.PrezzoSelezionato)
        Me.GroupBox4.Controls.Add(Me.CodiceAnagrafica)
        Me.GroupBox4.Controls.Add(Me.CodiceArticolo)
        Me.GroupBox4.Controls.Add(Me.Griglia)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox4.Location = New System.Drawing.Point(4, -1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(673, 330)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        '
        'TipoPrezzo
        '
        Me.TipoPrezzo.BackColor = System.Drawing.Color.White
        Me.TipoPrezzo.Location = New System.Drawing.Point(18, 192)
        Me.TipoPrezzo.Name = "TipoPrezzo"
        Me.TipoPrezzo.Size = New System.Drawing.Size(88, 21)
        Me.TipoPrezzo.TabIndex = 153
        Me.TipoPrezzo.TabStop = False
        Me.TipoPrezzo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TipoPrezzo.Visible = False
        '
        'ScontoTEXTSelezionato
        '
        Me.ScontoTEXTSelezionato.BackColor = System.Drawing.Color.White
        Me.ScontoTEXTSelezionato.Location = New System.Drawing.Point(18, 111)
        Me.ScontoTEXTSelezionato.Name = "ScontoTEXTSelezionato"
        Me.ScontoTEXTSelezionato.Size = New System.Drawing.Size(88, 21)
        Me.ScontoTEXTSelezionato.TabIndex = 152
        Me.ScontoTEXTSelezionato.TabStop = False
        Me.ScontoTEXTSelezionato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ScontoTEXTSelezionato.Visible = False
        '
        'Sconto2Selezionato
        '
        Me.Sconto2Selezionato.BackColor = System.Drawing.Color.White
        Me.Sconto2Selezionato.Location = New System.Drawing.Point(18, 165)
        Me.Sconto2Selezionato.Name = "Sconto2Selezionato"
        Me.Sconto2Selezionato.Size = New System.Drawing.Size(88, 21)
        Me.Sconto2Selezionato.TabIndex = 151
        Me.Sconto2Selezionato.TabStop = False
        Me.Sconto2Selezionato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Sconto2Selezionato.Visible = False
        '
        'Sconto1Selezionato
        '
        Me.Sconto1Selezionato.BackColor = System.Drawing.Color.White
        Me.Sconto1Selezionato.Location = New System.Drawing.Point(18, 138)
        Me.Sconto1Selezionato.Name = "Sconto1Selezionato"
        Me.Sconto1Selezionato.Size = New System.Drawing.Size(88, 21)
        Me.Sconto1Selezionato.TabIndex = 150
        Me.Sconto1Selezionato.TabStop = False
        Me.Sconto1Selezionato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Sconto1Selezionato.Visible = False
        '
        'PrezzoSelezionato
        '
        Me.PrezzoSelezionato.BackColor = System.Drawing.Color.White
        Me.PrezzoSelezionato.Location = New System.Drawing.Point(18, 84)
        Me.PrezzoSelezionato.Name = "PrezzoSelezionato"
        Me.PrezzoSelezionato.Size = New System.Drawing.Size(88, 21)
        Me.PrezzoSelezionato.TabIndex = 149
        Me.PrezzoSelezionato.TabStop = False
        Me.PrezzoSelezionato.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PrezzoSelezionato.Visible = False
        '
        'CodiceAnagrafica
        '
        Me.CodiceAnagrafica.BackColor = System.Drawing.Color.White
        Me.CodiceAnagrafica.Location = New System.Drawing.Point(18, 57)
        Me.CodiceAnagrafica.Name = "CodiceAnagrafica"
        Me.CodiceAnagrafica.Size = New System.Drawing.Size(88, 21)
        Me.CodiceAnagrafica.TabIndex = 147
        Me.CodiceAnagrafica.TabStop = False
        Me.CodiceAnagrafica.Visible = False
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.BackColor = System.Drawing.Color.White
        Me.CodiceArticolo.Location = New System.Drawing.Point(18, 35)
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.Size = New System.Drawing.Size(88, 21)
        Me.CodiceArticolo.TabIndex = 15
        Me.CodiceArticolo.TabStop = False
        Me.CodiceArticolo.Visible = False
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle2
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 9)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(669, 318)
        Me.Griglia.TabIndex = 0
        Me.Griglia.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Anagrafica)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Articolo)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox1.Location = New System.Drawing.Point(4, 326)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(673, 64)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(15, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Anagrafica:"
        '
        'Anagrafica
        '
        Me.Anagrafica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Anagrafica.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Anagrafica.Enabled = False
        Me.Anagrafica.Location = New System.Drawing.Point(89, 37)
        Me.Anagrafica.Name = "Anagrafica"
        Me.Anagrafica.Size = New System.Drawing.Size(578, 21)
        Me.Anagrafica.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Cod. Articolo:"
        '
        'Articolo
        '
        Me.Articolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Articolo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Articolo.Enabled = False
        Me.Articolo.Location = New System.Drawing.Point(89, 13)
        Me.Articolo.Name = "Articolo"
        Me.Articolo.Size = New System.Drawing.Size(578, 21)
        Me.Articolo.TabIndex = 0
        '
        'F_UltimiPrezziCliente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(681, 393)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(687, 422)
        Me.MinimumSize = New System.Drawing.Size(687, 422)
        Me.Name = "F_UltimiPrezziCliente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ultimi Prezzi"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents CodiceArticolo As System.Windows.Forms.TextBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents PrezzoSelezionato As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Anagrafica As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Articolo As System.Windows.Forms.TextBox
    Friend WithEvents Sconto2Selezionato As System.Windows.Forms.TextBox
    Friend WithEvents Sconto1Selezionato As System.Windows.Forms.TextBox
    Friend WithEvents ScontoTEXTSelezionato As System.Windows.Forms.TextBox
    Friend WithEvents TipoPrezzo As System.Windows.Forms.TextBox
End Class
