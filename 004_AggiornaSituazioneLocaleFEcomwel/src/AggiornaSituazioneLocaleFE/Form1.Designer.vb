Imports AggiornaSituazioneLocaleFE.com.welretec
Namespace Global.AggiornaSituazioneLocaleFE
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.LanvaNix_Hub1 = New AggiornaSituazioneLocaleFE.com.welretec.testfe.LanvaNix_Hub()
        Me.FatturaPassivaPA1 = New AggiornaSituazioneLocaleFE.com.welretec.testfppa.FatturaPassivaPA()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GrigliaFEInviate = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GrigliaFERicevute = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GrigliaNotifiche = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie = New System.Windows.Forms.DataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GrigliaFEInviate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GrigliaFERicevute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GrigliaNotifiche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.GrigliaFEInAttesaDiEsitoTroppoVecchie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LanvaNix_Hub1
        '
        Me.LanvaNix_Hub1.Credentials = Nothing
        Me.LanvaNix_Hub1.Url = "https://testfe.welretec.com/lanvanix_hub.asmx"
        Me.LanvaNix_Hub1.UseDefaultCredentials = False
        '
        'FatturaPassivaPA1
        '
        Me.FatturaPassivaPA1.Credentials = Nothing
        Me.FatturaPassivaPA1.Url = "https://testfppa.welretec.com/CustomerTest/FatturaPassivaPA.svc"
        Me.FatturaPassivaPA1.UseDefaultCredentials = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.GrigliaFEInviate)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 110)
        Me.GroupBox1.TabIndex = 316
        Me.GroupBox1.TabStop = False
        '
        'GrigliaFEInviate
        '
        Me.GrigliaFEInviate.AllowUserToAddRows = False
        Me.GrigliaFEInviate.AllowUserToDeleteRows = False
        Me.GrigliaFEInviate.AllowUserToResizeRows = False
        Me.GrigliaFEInviate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaFEInviate.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.GrigliaFEInviate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaFEInviate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaFEInviate.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaFEInviate.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaFEInviate.Location = New System.Drawing.Point(4, 11)
        Me.GrigliaFEInviate.Name = "GrigliaFEInviate"
        Me.GrigliaFEInviate.RowHeadersVisible = False
        Me.GrigliaFEInviate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaFEInviate.Size = New System.Drawing.Size(484, 94)
        Me.GrigliaFEInviate.TabIndex = 308
        Me.GrigliaFEInviate.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GrigliaFERicevute)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(5, 106)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(492, 110)
        Me.GroupBox2.TabIndex = 317
        Me.GroupBox2.TabStop = False
        '
        'GrigliaFERicevute
        '
        Me.GrigliaFERicevute.AllowUserToAddRows = False
        Me.GrigliaFERicevute.AllowUserToDeleteRows = False
        Me.GrigliaFERicevute.AllowUserToResizeRows = False
        Me.GrigliaFERicevute.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaFERicevute.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.GrigliaFERicevute.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaFERicevute.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaFERicevute.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaFERicevute.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaFERicevute.Location = New System.Drawing.Point(4, 11)
        Me.GrigliaFERicevute.Name = "GrigliaFERicevute"
        Me.GrigliaFERicevute.RowHeadersVisible = False
        Me.GrigliaFERicevute.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaFERicevute.Size = New System.Drawing.Size(484, 94)
        Me.GrigliaFERicevute.TabIndex = 309
        Me.GrigliaFERicevute.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.GrigliaNotifiche)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(5, 212)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(492, 110)
        Me.GroupBox3.TabIndex = 318
        Me.GroupBox3.TabStop = False
        '
        'GrigliaNotifiche
        '
        Me.GrigliaNotifiche.AllowUserToAddRows = False
        Me.GrigliaNotifiche.AllowUserToDeleteRows = False
        Me.GrigliaNotifiche.AllowUserToResizeColumns = False
        Me.GrigliaNotifiche.AllowUserToResizeRows = False
        Me.GrigliaNotifiche.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaNotifiche.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.GrigliaNotifiche.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaNotifiche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaNotifiche.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrigliaNotifiche.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaNotifiche.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaNotifiche.Location = New System.Drawing.Point(4, 11)
        Me.GrigliaNotifiche.Name = "GrigliaNotifiche"
        Me.GrigliaNotifiche.RowHeadersVisible = False
        Me.GrigliaNotifiche.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaNotifiche.Size = New System.Drawing.Size(484, 94)
        Me.GrigliaNotifiche.TabIndex = 147
        Me.GrigliaNotifiche.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.GrigliaFEInAttesaDiEsitoTroppoVecchie)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(5, 318)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(492, 110)
        Me.GroupBox4.TabIndex = 319
        Me.GroupBox4.TabStop = False
        '
        'GrigliaFEInAttesaDiEsitoTroppoVecchie
        '
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.AllowUserToAddRows = False
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.AllowUserToDeleteRows = False
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.AllowUserToResizeColumns = False
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.AllowUserToResizeRows = False
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.GridColor = System.Drawing.Color.Gainsboro
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.Location = New System.Drawing.Point(4, 11)
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.Name = "GrigliaFEInAttesaDiEsitoTroppoVecchie"
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.RowHeadersVisible = False
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.Size = New System.Drawing.Size(484, 94)
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.TabIndex = 147
        Me.GrigliaFEInAttesaDiEsitoTroppoVecchie.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(503, 432)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiorna Situazione Locale FE"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GrigliaFEInviate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GrigliaFERicevute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GrigliaNotifiche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.GrigliaFEInAttesaDiEsitoTroppoVecchie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LanvaNix_Hub1 As AggiornaSituazioneLocaleFE.com.welretec.testfe.LanvaNix_Hub
    Friend WithEvents FatturaPassivaPA1 As AggiornaSituazioneLocaleFE.com.welretec.testfppa.FatturaPassivaPA
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaFEInviate As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaFERicevute As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaNotifiche As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaFEInAttesaDiEsitoTroppoVecchie As System.Windows.Forms.DataGridView

End Class
End Namespace
