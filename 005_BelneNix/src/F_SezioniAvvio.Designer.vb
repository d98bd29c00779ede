<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_SezioniAvvio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SezioniAvvio))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBoxSezioni = New System.Windows.Forms.GroupBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.ImmagineVuota = New System.Windows.Forms.PictureBox()
        Me.ImmagineSezionePredefinita = New System.Windows.Forms.PictureBox()
        Me.GrigliaSezioni = New System.Windows.Forms.DataGridView()
        Me.ReimpostaPredefinite = New System.Windows.Forms.LinkLabel()
        Me.GroupBoxSezioni.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineVuota, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImmagineSezionePredefinita, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrigliaSezioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxSezioni
        '
        Me.GroupBoxSezioni.BackColor = System.Drawing.Color.White
        Me.GroupBoxSezioni.Controls.Add(Me.PictureBox13)
        Me.GroupBoxSezioni.Controls.Add(Me.PictureBox12)
        Me.GroupBoxSezioni.Controls.Add(Me.PictureBox11)
        Me.GroupBoxSezioni.Controls.Add(Me.ImmagineVuota)
        Me.GroupBoxSezioni.Controls.Add(Me.ImmagineSezionePredefinita)
        Me.GroupBoxSezioni.Controls.Add(Me.GrigliaSezioni)
        Me.GroupBoxSezioni.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSezioni.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxSezioni.Location = New System.Drawing.Point(5, 0)
        Me.GroupBoxSezioni.Name = "GroupBoxSezioni"
        Me.GroupBoxSezioni.Size = New System.Drawing.Size(241, 167)
        Me.GroupBoxSezioni.TabIndex = 288
        Me.GroupBoxSezioni.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(128, 31)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(26, 23)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 292
        Me.PictureBox13.TabStop = False
        Me.PictureBox13.Visible = False
        '
        'PictureBox12
        '
        Me.PictureBox12.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(208, 9)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(31, 23)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox12.TabIndex = 291
        Me.PictureBox12.TabStop = False
        Me.PictureBox12.Visible = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(128, 9)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(51, 23)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 290
        Me.PictureBox11.TabStop = False
        Me.PictureBox11.Visible = False
        '
        'ImmagineVuota
        '
        Me.ImmagineVuota.Image = CType(resources.GetObject("ImmagineVuota.Image"), System.Drawing.Image)
        Me.ImmagineVuota.Location = New System.Drawing.Point(85, 97)
        Me.ImmagineVuota.Name = "ImmagineVuota"
        Me.ImmagineVuota.Size = New System.Drawing.Size(20, 20)
        Me.ImmagineVuota.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineVuota.TabIndex = 288
        Me.ImmagineVuota.TabStop = False
        Me.ImmagineVuota.Visible = False
        '
        'ImmagineSezionePredefinita
        '
        Me.ImmagineSezionePredefinita.Image = CType(resources.GetObject("ImmagineSezionePredefinita.Image"), System.Drawing.Image)
        Me.ImmagineSezionePredefinita.Location = New System.Drawing.Point(39, 102)
        Me.ImmagineSezionePredefinita.Name = "ImmagineSezionePredefinita"
        Me.ImmagineSezionePredefinita.Size = New System.Drawing.Size(15, 15)
        Me.ImmagineSezionePredefinita.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineSezionePredefinita.TabIndex = 287
        Me.ImmagineSezionePredefinita.TabStop = False
        Me.ImmagineSezionePredefinita.Visible = False
        '
        'GrigliaSezioni
        '
        Me.GrigliaSezioni.AllowUserToAddRows = False
        Me.GrigliaSezioni.AllowUserToDeleteRows = False
        Me.GrigliaSezioni.AllowUserToResizeColumns = False
        Me.GrigliaSezioni.AllowUserToResizeRows = False
        Me.GrigliaSezioni.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.GrigliaSezioni.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrigliaSezioni.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaSezioni.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaSezioni.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaSezioni.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaSezioni.Location = New System.Drawing.Point(2, 9)
        Me.GrigliaSezioni.Name = "GrigliaSezioni"
        Me.GrigliaSezioni.RowHeadersVisible = False
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.GrigliaSezioni.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaSezioni.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GrigliaSezioni.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GrigliaSezioni.Size = New System.Drawing.Size(237, 155)
        Me.GrigliaSezioni.TabIndex = 286
        Me.GrigliaSezioni.TabStop = False
        '
        'ReimpostaPredefinite
        '
        Me.ReimpostaPredefinite.AutoSize = True
        Me.ReimpostaPredefinite.BackColor = System.Drawing.Color.White
        Me.ReimpostaPredefinite.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReimpostaPredefinite.Location = New System.Drawing.Point(68, 170)
        Me.ReimpostaPredefinite.Name = "ReimpostaPredefinite"
        Me.ReimpostaPredefinite.Size = New System.Drawing.Size(178, 15)
        Me.ReimpostaPredefinite.TabIndex = 339
        Me.ReimpostaPredefinite.TabStop = True
        Me.ReimpostaPredefinite.Text = "... reimposta sezioni predefinite"
        Me.ReimpostaPredefinite.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'F_SezioniAvvio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(255, 194)
        Me.Controls.Add(Me.ReimpostaPredefinite)
        Me.Controls.Add(Me.GroupBoxSezioni)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(271, 233)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(271, 233)
        Me.Name = "F_SezioniAvvio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configura Sezioni Avvio"
        Me.GroupBoxSezioni.ResumeLayout(False)
        Me.GroupBoxSezioni.PerformLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineVuota, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineSezionePredefinita, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaSezioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxSezioni As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineVuota As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineSezionePredefinita As System.Windows.Forms.PictureBox
    Friend WithEvents GrigliaSezioni As System.Windows.Forms.DataGridView
    Friend WithEvents ReimpostaPredefinite As System.Windows.Forms.LinkLabel
End Class
