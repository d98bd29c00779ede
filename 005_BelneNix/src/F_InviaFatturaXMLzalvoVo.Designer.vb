<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_InviaFatturaXMLzalvoVo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_InviaFatturaXMLzalvoVo))
        Me.Invia = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.RichiediCredenziali = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CodiceCliente = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PasswordCifrata = New System.Windows.Forms.TextBox()
        Me.GroupBoxInvio = New System.Windows.Forms.GroupBox()
        Me.GroupBoxAccedi = New System.Windows.Forms.GroupBox()
        Me.Accedi = New System.Windows.Forms.Button()
        Me.LanvaNix_Hub1 = New BelneNix.com.welretec.LanvaNix_Hub()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxInvio.SuspendLayout()
        Me.GroupBoxAccedi.SuspendLayout()
        Me.SuspendLayout()
        '
        'Invia
        '
        Me.Invia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Invia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Invia.Enabled = False
        Me.Invia.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Invia.ForeColor = System.Drawing.Color.Black
        Me.Invia.Image = CType(resources.GetObject("Invia.Image"), System.Drawing.Image)
        Me.Invia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Invia.Location = New System.Drawing.Point(3, 10)
        Me.Invia.Name = "Invia"
        Me.Invia.Size = New System.Drawing.Size(450, 40)
        Me.Invia.TabIndex = 137
        Me.Invia.TabStop = False
        Me.Invia.Text = "Invia, firma e conserva ..."
        Me.Invia.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.RichiediCredenziali)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CodiceCliente)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.PasswordCifrata)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(456, 103)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(3, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(450, 16)
        Me.Label18.TabIndex = 262
        Me.Label18.Text = "Autenticazione Servizio"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RichiediCredenziali
        '
        Me.RichiediCredenziali.AutoSize = True
        Me.RichiediCredenziali.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.RichiediCredenziali.Location = New System.Drawing.Point(119, 81)
        Me.RichiediCredenziali.Name = "RichiediCredenziali"
        Me.RichiediCredenziali.Size = New System.Drawing.Size(132, 13)
        Me.RichiediCredenziali.TabIndex = 144
        Me.RichiediCredenziali.TabStop = True
        Me.RichiediCredenziali.Text = "Richiedi credenziali ..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 15)
        Me.Label2.TabIndex = 142
        Me.Label2.Text = "Codice cliente:"
        '
        'CodiceCliente
        '
        Me.CodiceCliente.BackColor = System.Drawing.Color.White
        Me.CodiceCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCliente.Location = New System.Drawing.Point(121, 33)
        Me.CodiceCliente.MaxLength = 255
        Me.CodiceCliente.Name = "CodiceCliente"
        Me.CodiceCliente.Size = New System.Drawing.Size(329, 21)
        Me.CodiceCliente.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(47, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 15)
        Me.Label1.TabIndex = 140
        Me.Label1.Text = "Password:"
        '
        'PasswordCifrata
        '
        Me.PasswordCifrata.BackColor = System.Drawing.Color.White
        Me.PasswordCifrata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordCifrata.Location = New System.Drawing.Point(121, 55)
        Me.PasswordCifrata.MaxLength = 255
        Me.PasswordCifrata.Name = "PasswordCifrata"
        Me.PasswordCifrata.Size = New System.Drawing.Size(329, 21)
        Me.PasswordCifrata.TabIndex = 1
        '
        'GroupBoxInvio
        '
        Me.GroupBoxInvio.Controls.Add(Me.Invia)
        Me.GroupBoxInvio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxInvio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxInvio.Location = New System.Drawing.Point(5, 103)
        Me.GroupBoxInvio.Name = "GroupBoxInvio"
        Me.GroupBoxInvio.Size = New System.Drawing.Size(456, 53)
        Me.GroupBoxInvio.TabIndex = 145
        Me.GroupBoxInvio.TabStop = False
        Me.GroupBoxInvio.Visible = False
        '
        'GroupBoxAccedi
        '
        Me.GroupBoxAccedi.Controls.Add(Me.Accedi)
        Me.GroupBoxAccedi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAccedi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxAccedi.Location = New System.Drawing.Point(5, 103)
        Me.GroupBoxAccedi.Name = "GroupBoxAccedi"
        Me.GroupBoxAccedi.Size = New System.Drawing.Size(456, 53)
        Me.GroupBoxAccedi.TabIndex = 150
        Me.GroupBoxAccedi.TabStop = False
        Me.GroupBoxAccedi.Visible = False
        '
        'Accedi
        '
        Me.Accedi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Accedi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Accedi.Enabled = False
        Me.Accedi.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Accedi.ForeColor = System.Drawing.Color.Black
        Me.Accedi.Image = CType(resources.GetObject("Accedi.Image"), System.Drawing.Image)
        Me.Accedi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Accedi.Location = New System.Drawing.Point(3, 10)
        Me.Accedi.Name = "Accedi"
        Me.Accedi.Size = New System.Drawing.Size(450, 40)
        Me.Accedi.TabIndex = 137
        Me.Accedi.TabStop = False
        Me.Accedi.Text = "Accedi ..."
        Me.Accedi.UseVisualStyleBackColor = True
        '
        'LanvaNix_Hub1
        '
        Me.LanvaNix_Hub1.Credentials = Nothing
        Me.LanvaNix_Hub1.Url = "https://testfe.welretec.com/lanvanix_hub.asmx"
        Me.LanvaNix_Hub1.UseDefaultCredentials = False
        '
        'F_InviaFatturaXMLzalvoVo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(467, 161)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxInvio)
        Me.Controls.Add(Me.GroupBoxAccedi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_InviaFatturaXMLzalvoVo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fatture Elettroniche - Invio, Firma e Conservazione"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxInvio.ResumeLayout(False)
        Me.GroupBoxAccedi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Invia As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RichiediCredenziali As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CodiceCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PasswordCifrata As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxInvio As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxAccedi As System.Windows.Forms.GroupBox
    Friend WithEvents Accedi As System.Windows.Forms.Button
    Friend WithEvents LanvaNix_Hub1 As BelneNix.com.welretec.LanvaNix_Hub
End Class
