<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_RiBa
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
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.Chiudi = New System.Windows.Forms.ToolStripMenuItem()
        Me.Stampa = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxPeriodo = New System.Windows.Forms.GroupBox()
        Me.LabelPeriodo = New System.Windows.Forms.Label()
        Me.Dal = New System.Windows.Forms.TextBox()
        Me.Al = New System.Windows.Forms.TextBox()
        Me.GroupBoxBanca = New System.Windows.Forms.GroupBox()
        Me.LabelBanca = New System.Windows.Forms.Label()
        Me.CodiceBanca = New System.Windows.Forms.ComboBox()
        Me.Banca = New System.Windows.Forms.ComboBox()
        Me.Iban = New System.Windows.Forms.TextBox()
        Me.GroupBoxData = New System.Windows.Forms.GroupBox()
        Me.LabelData = New System.Windows.Forms.Label()
        Me.Data = New System.Windows.Forms.TextBox()
        Me.NascondiEsportateStampate = New System.Windows.Forms.CheckBox()
        Me.GroupBoxGriglia = New System.Windows.Forms.GroupBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.MenuStrip2.SuspendLayout()
        Me.GroupBoxPeriodo.SuspendLayout()
        Me.GroupBoxBanca.SuspendLayout()
        Me.GroupBoxData.SuspendLayout()
        Me.GroupBoxGriglia.SuspendLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip2
        '
        Me.MenuStrip2.AutoSize = False
        Me.MenuStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.Stampa})
        Me.MenuStrip2.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(1024, 50)
        Me.MenuStrip2.TabIndex = 0
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'Chiudi
        '
        Me.Chiudi.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Chiudi.AutoSize = False
        Me.Chiudi.ForeColor = System.Drawing.Color.Black
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(60, 50)
        Me.Chiudi.Text = "Chiudi"
        Me.Chiudi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Stampa
        '
        Me.Stampa.AutoSize = False
        Me.Stampa.ForeColor = System.Drawing.Color.Black
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(80, 50)
        Me.Stampa.Text = "Stampa"
        Me.Stampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'GroupBoxPeriodo
        '
        Me.GroupBoxPeriodo.Controls.Add(Me.LabelPeriodo)
        Me.GroupBoxPeriodo.Controls.Add(Me.Dal)
        Me.GroupBoxPeriodo.Controls.Add(Me.Al)
        Me.GroupBoxPeriodo.Location = New System.Drawing.Point(4, 53)
        Me.GroupBoxPeriodo.Name = "GroupBoxPeriodo"
        Me.GroupBoxPeriodo.Size = New System.Drawing.Size(214, 55)
        Me.GroupBoxPeriodo.TabIndex = 1
        Me.GroupBoxPeriodo.TabStop = False
        '
        'LabelPeriodo
        '
        Me.LabelPeriodo.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelPeriodo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPeriodo.ForeColor = System.Drawing.Color.Gray
        Me.LabelPeriodo.Location = New System.Drawing.Point(2, 9)
        Me.LabelPeriodo.Name = "LabelPeriodo"
        Me.LabelPeriodo.Size = New System.Drawing.Size(210, 16)
        Me.LabelPeriodo.TabIndex = 0
        Me.LabelPeriodo.Text = "Scadenze dal / al"
        Me.LabelPeriodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Dal
        '
        Me.Dal.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Dal.Location = New System.Drawing.Point(5, 28)
        Me.Dal.Name = "Dal"
        Me.Dal.Size = New System.Drawing.Size(100, 21)
        Me.Dal.TabIndex = 1
        '
        'Al
        '
        Me.Al.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Al.Location = New System.Drawing.Point(109, 28)
        Me.Al.Name = "Al"
        Me.Al.Size = New System.Drawing.Size(100, 21)
        Me.Al.TabIndex = 2
        '
        'GroupBoxBanca
        '
        Me.GroupBoxBanca.Controls.Add(Me.LabelBanca)
        Me.GroupBoxBanca.Controls.Add(Me.CodiceBanca)
        Me.GroupBoxBanca.Controls.Add(Me.Banca)
        Me.GroupBoxBanca.Controls.Add(Me.Iban)
        Me.GroupBoxBanca.Location = New System.Drawing.Point(4, 110)
        Me.GroupBoxBanca.Name = "GroupBoxBanca"
        Me.GroupBoxBanca.Size = New System.Drawing.Size(214, 108)
        Me.GroupBoxBanca.TabIndex = 2
        Me.GroupBoxBanca.TabStop = False
        '
        'LabelBanca
        '
        Me.LabelBanca.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBanca.ForeColor = System.Drawing.Color.Gray
        Me.LabelBanca.Location = New System.Drawing.Point(2, 9)
        Me.LabelBanca.Name = "LabelBanca"
        Me.LabelBanca.Size = New System.Drawing.Size(210, 16)
        Me.LabelBanca.TabIndex = 0
        Me.LabelBanca.Text = "Banca di presentazione"
        Me.LabelBanca.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CodiceBanca
        '
        Me.CodiceBanca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceBanca.Location = New System.Drawing.Point(5, 28)
        Me.CodiceBanca.Name = "CodiceBanca"
        Me.CodiceBanca.Size = New System.Drawing.Size(204, 23)
        Me.CodiceBanca.TabIndex = 1
        '
        'Banca
        '
        Me.Banca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Banca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Banca.Location = New System.Drawing.Point(5, 54)
        Me.Banca.Name = "Banca"
        Me.Banca.Size = New System.Drawing.Size(204, 23)
        Me.Banca.TabIndex = 2
        '
        'Iban
        '
        Me.Iban.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Iban.Location = New System.Drawing.Point(5, 80)
        Me.Iban.Name = "Iban"
        Me.Iban.ReadOnly = True
        Me.Iban.Size = New System.Drawing.Size(204, 21)
        Me.Iban.TabIndex = 3
        Me.Iban.TabStop = False
        '
        'GroupBoxData
        '
        Me.GroupBoxData.Controls.Add(Me.LabelData)
        Me.GroupBoxData.Controls.Add(Me.Data)
        Me.GroupBoxData.Location = New System.Drawing.Point(4, 220)
        Me.GroupBoxData.Name = "GroupBoxData"
        Me.GroupBoxData.Size = New System.Drawing.Size(214, 55)
        Me.GroupBoxData.TabIndex = 3
        Me.GroupBoxData.TabStop = False
        '
        'LabelData
        '
        Me.LabelData.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.LabelData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelData.ForeColor = System.Drawing.Color.Gray
        Me.LabelData.Location = New System.Drawing.Point(2, 9)
        Me.LabelData.Name = "LabelData"
        Me.LabelData.Size = New System.Drawing.Size(210, 16)
        Me.LabelData.TabIndex = 0
        Me.LabelData.Text = "Data di stampa"
        Me.LabelData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Data
        '
        Me.Data.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Data.Location = New System.Drawing.Point(5, 28)
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(100, 21)
        Me.Data.TabIndex = 1
        '
        'NascondiEsportateStampate
        '
        Me.NascondiEsportateStampate.AutoSize = True
        Me.NascondiEsportateStampate.Checked = True
        Me.NascondiEsportateStampate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NascondiEsportateStampate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NascondiEsportateStampate.Location = New System.Drawing.Point(8, 282)
        Me.NascondiEsportateStampate.Name = "NascondiEsportateStampate"
        Me.NascondiEsportateStampate.Size = New System.Drawing.Size(200, 19)
        Me.NascondiEsportateStampate.TabIndex = 4
        Me.NascondiEsportateStampate.Text = "Nascondi Ri.Ba. già stampate"
        Me.NascondiEsportateStampate.UseVisualStyleBackColor = True
        '
        'GroupBoxGriglia
        '
        Me.GroupBoxGriglia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxGriglia.Controls.Add(Me.Griglia)
        Me.GroupBoxGriglia.Location = New System.Drawing.Point(222, 53)
        Me.GroupBoxGriglia.Name = "GroupBoxGriglia"
        Me.GroupBoxGriglia.Size = New System.Drawing.Size(798, 583)
        Me.GroupBoxGriglia.TabIndex = 5
        Me.GroupBoxGriglia.TabStop = False
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Griglia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.WhiteSmoke
        Me.Griglia.Location = New System.Drawing.Point(3, 17)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.ReadOnly = True
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(792, 563)
        Me.Griglia.TabIndex = 0
        Me.Griglia.TabStop = False
        '
        'F_RiBa
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 640)
        Me.Controls.Add(Me.GroupBoxGriglia)
        Me.Controls.Add(Me.NascondiEsportateStampate)
        Me.Controls.Add(Me.GroupBoxData)
        Me.Controls.Add(Me.GroupBoxBanca)
        Me.Controls.Add(Me.GroupBoxPeriodo)
        Me.Controls.Add(Me.MenuStrip2)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.MinimumSize = New System.Drawing.Size(800, 400)
        Me.Name = "F_RiBa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ri.Ba."
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.GroupBoxPeriodo.ResumeLayout(False)
        Me.GroupBoxPeriodo.PerformLayout()
        Me.GroupBoxBanca.ResumeLayout(False)
        Me.GroupBoxBanca.PerformLayout()
        Me.GroupBoxData.ResumeLayout(False)
        Me.GroupBoxData.PerformLayout()
        Me.GroupBoxGriglia.ResumeLayout(False)
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxPeriodo As System.Windows.Forms.GroupBox
    Friend WithEvents LabelPeriodo As System.Windows.Forms.Label
    Friend WithEvents Dal As System.Windows.Forms.TextBox
    Friend WithEvents Al As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxBanca As System.Windows.Forms.GroupBox
    Friend WithEvents LabelBanca As System.Windows.Forms.Label
    Friend WithEvents CodiceBanca As System.Windows.Forms.ComboBox
    Friend WithEvents Banca As System.Windows.Forms.ComboBox
    Friend WithEvents Iban As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxData As System.Windows.Forms.GroupBox
    Friend WithEvents LabelData As System.Windows.Forms.Label
    Friend WithEvents Data As System.Windows.Forms.TextBox
    Friend WithEvents NascondiEsportateStampate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxGriglia As System.Windows.Forms.GroupBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
End Class
