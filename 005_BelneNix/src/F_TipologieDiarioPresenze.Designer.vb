<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_TipologieDiarioPresenze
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_TipologieDiarioPresenze))
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Inserisci = New System.Windows.Forms.Button()
        Me.PulsantePerImmagine = New System.Windows.Forms.Button()
        Me.IndiceSelezione = New System.Windows.Forms.TextBox()
        Me.Ordinamento = New System.Windows.Forms.TextBox()
        Me.Attiva = New System.Windows.Forms.CheckBox()
        Me.Tipologia = New System.Windows.Forms.TextBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Griglia,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Inserisci)
        Me.GroupBox4.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBox4.Controls.Add(Me.IndiceSelezione)
        Me.GroupBox4.Controls.Add(Me.Ordinamento)
        Me.GroupBox4.Controls.Add(Me.Attiva)
        Me.GroupBox4.Controls.Add(Me.Tipologia)
        Me.GroupBox4.Controls.Add(Me.Griglia)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox4.Location = New System.Drawing.Point(4,-1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(333, 398)
        Me.GroupBox4.TabIndex = 171
        Me.GroupBox4.TabStop = false
        '
        'Inserisci
        '
        Me.Inserisci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Inserisci.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Inserisci.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Inserisci.Location = New System.Drawing.Point(302, 8)
        Me.Inserisci.Name = "Inserisci"
        Me.Inserisci.Size = New System.Drawing.Size(30, 23)
        Me.Inserisci.TabIndex = 145
        Me.Inserisci.Text = "»"
        Me.Inserisci.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Inserisci.UseVisualStyleBackColor = true
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"),System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(87, 90)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(33, 27)
        Me.PulsantePerImmagine.TabIndex = 144
        Me.PulsantePerImmagine.UseVisualStyleBackColor = true
        Me.PulsantePerImmagine.Visible = false
        '
        'IndiceSelezione
        '
        Me.IndiceSelezione.BackColor = System.Drawing.Color.White
        Me.IndiceSelezione.Location = New System.Drawing.Point(148, 101)
        Me.IndiceSelezione.Name = "IndiceSelezione"
        Me.IndiceSelezione.Size = New System.Drawing.Size(39, 21)
        Me.IndiceSelezione.TabIndex = 15
        Me.IndiceSelezione.Visible = false
        '
        'Ordinamento
        '
        Me.Ordinamento.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Ordinamento.Location = New System.Drawing.Point(2, 9)
        Me.Ordinamento.MaxLength = 255
        Me.Ordinamento.Name = "Ordinamento"
        Me.Ordinamento.Size = New System.Drawing.Size(54, 21)
        Me.Ordinamento.TabIndex = 0
        '
        'Attiva
        '
        Me.Attiva.BackColor = System.Drawing.Color.White
        Me.Attiva.Checked = true
        Me.Attiva.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Attiva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Attiva.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Attiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Attiva.Location = New System.Drawing.Point(247, 11)
        Me.Attiva.Name = "Attiva"
        Me.Attiva.Size = New System.Drawing.Size(55, 18)
        Me.Attiva.TabIndex = 3
        Me.Attiva.TabStop = false
        Me.Attiva.Text = "Attiva"
        Me.Attiva.UseCompatibleTextRendering = true
        Me.Attiva.UseVisualStyleBackColor = false
        '
        'Tipologia
        '
        Me.Tipologia.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Tipologia.Location = New System.Drawing.Point(57, 9)
        Me.Tipologia.MaxLength = 255
        Me.Tipologia.Name = "Tipologia"
        Me.Tipologia.Size = New System.Drawing.Size(186, 21)
        Me.Tipologia.TabIndex = 3
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = false
        Me.Griglia.AllowUserToDeleteRows = false
        Me.Griglia.AllowUserToResizeColumns = false
        Me.Griglia.AllowUserToResizeRows = false
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250,Byte),Integer), CType(CType(250,Byte),Integer), CType(CType(250,Byte),Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle19
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 31)
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = false
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(329, 364)
        Me.Griglia.TabIndex = 1
        Me.Griglia.TabStop = false
        '
        'F_TipologieDiarioPresenze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(341, 401)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = false
        Me.Name = "F_TipologieDiarioPresenze"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tipologie"
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        CType(Me.Griglia,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents IndiceSelezione As System.Windows.Forms.TextBox
    Friend WithEvents Ordinamento As System.Windows.Forms.TextBox
    Friend WithEvents Attiva As System.Windows.Forms.CheckBox
    Friend WithEvents Tipologia As System.Windows.Forms.TextBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Inserisci As System.Windows.Forms.Button
End Class
