<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Password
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Password))
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.Password = New System.Windows.Forms.TextBox()
        Me.OK = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Titolo = New System.Windows.Forms.TextBox()
        Me.AbilitaPasswordChar = New System.Windows.Forms.CheckBox()
        Me.ValoreProposto = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.Password)
        Me.GroupBox.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(250, 51)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "INSERIRE VALORE:"
        '
        'Password
        '
        Me.Password.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Password.Location = New System.Drawing.Point(6, 20)
        Me.Password.Name = "Password"
        Me.Password.Size = New System.Drawing.Size(238, 21)
        Me.Password.TabIndex = 1
        Me.Password.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OK
        '
        Me.OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK.Image = CType(resources.GetObject("OK.Image"), System.Drawing.Image)
        Me.OK.Location = New System.Drawing.Point(98, 62)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(160, 34)
        Me.OK.TabIndex = 1
        Me.OK.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel.Image = CType(resources.GetObject("Cancel.Image"), System.Drawing.Image)
        Me.Cancel.Location = New System.Drawing.Point(8, 62)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(89, 34)
        Me.Cancel.TabIndex = 2
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'Titolo
        '
        Me.Titolo.Location = New System.Drawing.Point(32, 176)
        Me.Titolo.Name = "Titolo"
        Me.Titolo.Size = New System.Drawing.Size(201, 20)
        Me.Titolo.TabIndex = 4
        '
        'AbilitaPasswordChar
        '
        Me.AbilitaPasswordChar.AutoSize = True
        Me.AbilitaPasswordChar.Location = New System.Drawing.Point(32, 202)
        Me.AbilitaPasswordChar.Name = "AbilitaPasswordChar"
        Me.AbilitaPasswordChar.Size = New System.Drawing.Size(122, 17)
        Me.AbilitaPasswordChar.TabIndex = 5
        Me.AbilitaPasswordChar.Text = "AbilitaPasswordChar"
        Me.AbilitaPasswordChar.UseVisualStyleBackColor = True
        '
        'ValoreProposto
        '
        Me.ValoreProposto.Location = New System.Drawing.Point(32, 150)
        Me.ValoreProposto.Name = "ValoreProposto"
        Me.ValoreProposto.Size = New System.Drawing.Size(201, 20)
        Me.ValoreProposto.TabIndex = 6
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Gray
        Me.Label21.Location = New System.Drawing.Point(22, 98)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(221, 14)
        Me.Label21.TabIndex = 164
        Me.Label21.Text = """Invio"" per confermare - ""Esc"" per annullare"
        '
        'F_Password
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(266, 116)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.ValoreProposto)
        Me.Controls.Add(Me.AbilitaPasswordChar)
        Me.Controls.Add(Me.Titolo)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.GroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_Password"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Password As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Titolo As System.Windows.Forms.TextBox
    Friend WithEvents AbilitaPasswordChar As System.Windows.Forms.CheckBox
    Friend WithEvents ValoreProposto As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
