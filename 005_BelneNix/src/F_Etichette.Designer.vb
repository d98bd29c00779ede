<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Etichette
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.NumeroEtichettePerFoglio = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Stampa = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.StampaLogoMittenteEtichettePacchi = New System.Windows.Forms.CheckBox()
        Me.StampaNoteEtichettaPacco = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.NumeroEtichettePerFoglio)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Stampa)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(4, -3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(230, 151)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'NumeroEtichettePerFoglio
        '
        Me.NumeroEtichettePerFoglio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NumeroEtichettePerFoglio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NumeroEtichettePerFoglio.FormattingEnabled = True
        Me.NumeroEtichettePerFoglio.Items.AddRange(New Object() {"1 Etichetta (Verticale)", "4 Etichette (Orizzontale)"})
        Me.NumeroEtichettePerFoglio.Location = New System.Drawing.Point(2, 27)
        Me.NumeroEtichettePerFoglio.Name = "NumeroEtichettePerFoglio"
        Me.NumeroEtichettePerFoglio.Size = New System.Drawing.Size(226, 23)
        Me.NumeroEtichettePerFoglio.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(2, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 16)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Stampa Etichetta Spezione Pacco"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Stampa
        '
        Me.Stampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Stampa.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stampa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Stampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Stampa.Location = New System.Drawing.Point(2, 101)
        Me.Stampa.Name = "Stampa"
        Me.Stampa.Size = New System.Drawing.Size(226, 47)
        Me.Stampa.TabIndex = 169
        Me.Stampa.TabStop = False
        Me.Stampa.Text = "Stampa"
        Me.Stampa.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.StampaLogoMittenteEtichettePacchi)
        Me.GroupBox2.Controls.Add(Me.StampaNoteEtichettaPacco)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 49)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(224, 52)
        Me.GroupBox2.TabIndex = 171
        Me.GroupBox2.TabStop = False
        '
        'StampaLogoMittenteEtichettePacchi
        '
        Me.StampaLogoMittenteEtichettePacchi.AutoSize = True
        Me.StampaLogoMittenteEtichettePacchi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaLogoMittenteEtichettePacchi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaLogoMittenteEtichettePacchi.Location = New System.Drawing.Point(6, 30)
        Me.StampaLogoMittenteEtichettePacchi.Name = "StampaLogoMittenteEtichettePacchi"
        Me.StampaLogoMittenteEtichettePacchi.Size = New System.Drawing.Size(143, 19)
        Me.StampaLogoMittenteEtichettePacchi.TabIndex = 171
        Me.StampaLogoMittenteEtichettePacchi.Text = "Stampa logo mittente"
        Me.StampaLogoMittenteEtichettePacchi.UseVisualStyleBackColor = True
        '
        'StampaNoteEtichettaPacco
        '
        Me.StampaNoteEtichettaPacco.AutoSize = True
        Me.StampaNoteEtichettaPacco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaNoteEtichettaPacco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaNoteEtichettaPacco.Location = New System.Drawing.Point(6, 11)
        Me.StampaNoteEtichettaPacco.Name = "StampaNoteEtichettaPacco"
        Me.StampaNoteEtichettaPacco.Size = New System.Drawing.Size(164, 19)
        Me.StampaNoteEtichettaPacco.TabIndex = 170
        Me.StampaNoteEtichettaPacco.Text = "Stampa note destinatario"
        Me.StampaNoteEtichettaPacco.UseVisualStyleBackColor = True
        '
        'F_Etichette
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(238, 151)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(244, 180)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(244, 180)
        Me.Name = "F_Etichette"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Etichette"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Stampa As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents StampaNoteEtichettaPacco As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StampaLogoMittenteEtichettePacchi As System.Windows.Forms.CheckBox
    Friend WithEvents NumeroEtichettePerFoglio As System.Windows.Forms.ComboBox
End Class
