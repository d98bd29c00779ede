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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MAPISession = New AxMSMAPI.AxMAPISession
        Me.MAPIMessage = New AxMSMAPI.AxMAPIMessages
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        CType(Me.MAPISession, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MAPIMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MAPISession
        '
        Me.MAPISession.Enabled = True
        Me.MAPISession.Location = New System.Drawing.Point(274, 21)
        Me.MAPISession.Name = "MAPISession"
        Me.MAPISession.OcxState = CType(resources.GetObject("MAPISession.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MAPISession.Size = New System.Drawing.Size(38, 38)
        Me.MAPISession.TabIndex = 199
        Me.MAPISession.Visible = False
        '
        'MAPIMessage
        '
        Me.MAPIMessage.Enabled = True
        Me.MAPIMessage.Location = New System.Drawing.Point(233, 21)
        Me.MAPIMessage.Name = "MAPIMessage"
        Me.MAPIMessage.OcxState = CType(resources.GetObject("MAPIMessage.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MAPIMessage.Size = New System.Drawing.Size(38, 38)
        Me.MAPIMessage.TabIndex = 198
        Me.MAPIMessage.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(146, 44)
        Me.GroupBox1.TabIndex = 200
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Invio email in corso ..."
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(187, 16)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(46, 20)
        Me.TextBox1.TabIndex = 201
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(160, 52)
        Me.ControlBox = False
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MAPISession)
        Me.Controls.Add(Me.MAPIMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email"
        CType(Me.MAPISession, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MAPIMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MAPISession As AxMSMAPI.AxMAPISession
    Friend WithEvents MAPIMessage As AxMSMAPI.AxMAPIMessages
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox


End Class
