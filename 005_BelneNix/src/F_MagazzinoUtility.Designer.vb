<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_MagazzinoUtility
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
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ListinoPartenza = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ListinoArrivo = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.PercentualeVariazione = New System.Windows.Forms.TextBox
        Me.ScontaListino = New System.Windows.Forms.Button
        Me.RicaricaListino = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.VariazioneInValore = New System.Windows.Forms.RadioButton
        Me.ValoreVariazione = New System.Windows.Forms.TextBox
        Me.VariazioneInPercentuale = New System.Windows.Forms.RadioButton
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ModificaIva = New System.Windows.Forms.Button
        Me.CodiceIvaArrivo = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.CodiceIvaPartenza = New System.Windows.Forms.ComboBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.LabelContatore = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.GroupBox1)
        Me.GroupBox4.Controls.Add(Me.Panel1)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(409, 120)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(2, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(405, 18)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Modifica Listini"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.ListinoPartenza)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ListinoArrivo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(398, 50)
        Me.GroupBox1.TabIndex = 71
        Me.GroupBox1.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(197, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 15)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "==>"
        '
        'ListinoPartenza
        '
        Me.ListinoPartenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoPartenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ListinoPartenza.FormattingEnabled = True
        Me.ListinoPartenza.Items.AddRange(New Object() {"", "Acquisto", "Vendita 1", "Vendita 2", "Vendita 3", "Vendita 4", "Vendita 5"})
        Me.ListinoPartenza.Location = New System.Drawing.Point(69, 17)
        Me.ListinoPartenza.Name = "ListinoPartenza"
        Me.ListinoPartenza.Size = New System.Drawing.Size(106, 23)
        Me.ListinoPartenza.TabIndex = 0
        Me.ListinoPartenza.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 15)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Partenza:"
        '
        'ListinoArrivo
        '
        Me.ListinoArrivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoArrivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ListinoArrivo.FormattingEnabled = True
        Me.ListinoArrivo.Items.AddRange(New Object() {"", "Acquisto", "Vendita 1", "Vendita 2", "Vendita 3", "Vendita 4", "Vendita 5"})
        Me.ListinoArrivo.Location = New System.Drawing.Point(287, 17)
        Me.ListinoArrivo.Name = "ListinoArrivo"
        Me.ListinoArrivo.Size = New System.Drawing.Size(106, 23)
        Me.ListinoArrivo.TabIndex = 3
        Me.ListinoArrivo.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(241, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 15)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Arrivo:"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.PercentualeVariazione)
        Me.Panel1.Controls.Add(Me.ScontaListino)
        Me.Panel1.Controls.Add(Me.RicaricaListino)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Location = New System.Drawing.Point(6, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(396, 32)
        Me.Panel1.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(67, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "in % :"
        '
        'PercentualeVariazione
        '
        Me.PercentualeVariazione.Location = New System.Drawing.Point(103, 6)
        Me.PercentualeVariazione.Name = "PercentualeVariazione"
        Me.PercentualeVariazione.Size = New System.Drawing.Size(71, 21)
        Me.PercentualeVariazione.TabIndex = 7
        Me.PercentualeVariazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ScontaListino
        '
        Me.ScontaListino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScontaListino.Location = New System.Drawing.Point(286, 5)
        Me.ScontaListino.Name = "ScontaListino"
        Me.ScontaListino.Size = New System.Drawing.Size(106, 23)
        Me.ScontaListino.TabIndex = 12
        Me.ScontaListino.TabStop = False
        Me.ScontaListino.Text = "Sconta %"
        Me.ScontaListino.UseVisualStyleBackColor = True
        '
        'RicaricaListino
        '
        Me.RicaricaListino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RicaricaListino.Location = New System.Drawing.Point(180, 5)
        Me.RicaricaListino.Name = "RicaricaListino"
        Me.RicaricaListino.Size = New System.Drawing.Size(106, 23)
        Me.RicaricaListino.TabIndex = 11
        Me.RicaricaListino.TabStop = False
        Me.RicaricaListino.Text = "Ricarica %"
        Me.RicaricaListino.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 15)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Variazione"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(504, 119)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 15)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "in € :"
        '
        'VariazioneInValore
        '
        Me.VariazioneInValore.AutoSize = True
        Me.VariazioneInValore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VariazioneInValore.Location = New System.Drawing.Point(642, 117)
        Me.VariazioneInValore.Name = "VariazioneInValore"
        Me.VariazioneInValore.Size = New System.Drawing.Size(31, 17)
        Me.VariazioneInValore.TabIndex = 8
        Me.VariazioneInValore.Text = "€"
        Me.VariazioneInValore.UseVisualStyleBackColor = True
        '
        'ValoreVariazione
        '
        Me.ValoreVariazione.Location = New System.Drawing.Point(542, 116)
        Me.ValoreVariazione.Name = "ValoreVariazione"
        Me.ValoreVariazione.Size = New System.Drawing.Size(94, 20)
        Me.ValoreVariazione.TabIndex = 5
        Me.ValoreVariazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VariazioneInPercentuale
        '
        Me.VariazioneInPercentuale.AutoSize = True
        Me.VariazioneInPercentuale.Checked = True
        Me.VariazioneInPercentuale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VariazioneInPercentuale.Location = New System.Drawing.Point(642, 89)
        Me.VariazioneInPercentuale.Name = "VariazioneInPercentuale"
        Me.VariazioneInPercentuale.Size = New System.Drawing.Size(33, 17)
        Me.VariazioneInPercentuale.TabIndex = 9
        Me.VariazioneInPercentuale.TabStop = True
        Me.VariazioneInPercentuale.Text = "%"
        Me.VariazioneInPercentuale.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label13)
        Me.GroupBox12.Controls.Add(Me.Panel3)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.Location = New System.Drawing.Point(3, 115)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(409, 95)
        Me.GroupBox12.TabIndex = 160
        Me.GroupBox12.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Gray
        Me.Label13.Location = New System.Drawing.Point(2, 9)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(405, 18)
        Me.Label13.TabIndex = 71
        Me.Label13.Text = "Modifica Iva"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel3.Controls.Add(Me.ModificaIva)
        Me.Panel3.Controls.Add(Me.CodiceIvaArrivo)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.CodiceIvaPartenza)
        Me.Panel3.Location = New System.Drawing.Point(6, 33)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(396, 55)
        Me.Panel3.TabIndex = 24
        '
        'ModificaIva
        '
        Me.ModificaIva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ModificaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModificaIva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ModificaIva.Location = New System.Drawing.Point(293, 4)
        Me.ModificaIva.Name = "ModificaIva"
        Me.ModificaIva.Size = New System.Drawing.Size(99, 47)
        Me.ModificaIva.TabIndex = 18
        Me.ModificaIva.TabStop = False
        Me.ModificaIva.Text = "Modifica"
        Me.ModificaIva.UseVisualStyleBackColor = True
        '
        'CodiceIvaArrivo
        '
        Me.CodiceIvaArrivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceIvaArrivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceIvaArrivo.FormattingEnabled = True
        Me.CodiceIvaArrivo.Location = New System.Drawing.Point(181, 4)
        Me.CodiceIvaArrivo.Name = "CodiceIvaArrivo"
        Me.CodiceIvaArrivo.Size = New System.Drawing.Size(106, 23)
        Me.CodiceIvaArrivo.TabIndex = 19
        Me.CodiceIvaArrivo.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(11, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(169, 15)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "agli articoli con ""Codice Iva"":"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(51, 7)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(129, 15)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Imposta ""Codice Iva"":"
        '
        'CodiceIvaPartenza
        '
        Me.CodiceIvaPartenza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceIvaPartenza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceIvaPartenza.FormattingEnabled = True
        Me.CodiceIvaPartenza.Location = New System.Drawing.Point(181, 28)
        Me.CodiceIvaPartenza.Name = "CodiceIvaPartenza"
        Me.CodiceIvaPartenza.Size = New System.Drawing.Size(106, 23)
        Me.CodiceIvaPartenza.TabIndex = 21
        Me.CodiceIvaPartenza.TabStop = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.LabelContatore)
        Me.GroupBox15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(302, 211)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(110, 32)
        Me.GroupBox15.TabIndex = 217
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Contatore"
        '
        'LabelContatore
        '
        Me.LabelContatore.BackColor = System.Drawing.Color.White
        Me.LabelContatore.Location = New System.Drawing.Point(6, 11)
        Me.LabelContatore.Name = "LabelContatore"
        Me.LabelContatore.Size = New System.Drawing.Size(98, 16)
        Me.LabelContatore.TabIndex = 20
        Me.LabelContatore.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.ProgressBar)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(3, 211)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(293, 32)
        Me.GroupBox14.TabIndex = 216
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Avanzamento"
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(5, 14)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(282, 12)
        Me.ProgressBar.TabIndex = 13
        '
        'F_MagazzinoUtility
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(419, 249)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.VariazioneInPercentuale)
        Me.Controls.Add(Me.VariazioneInValore)
        Me.Controls.Add(Me.ValoreVariazione)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox12)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(425, 278)
        Me.MinimumSize = New System.Drawing.Size(425, 278)
        Me.Name = "F_MagazzinoUtility"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Utility Magazzino"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ListinoArrivo As System.Windows.Forms.ComboBox
    Friend WithEvents ListinoPartenza As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PercentualeVariazione As System.Windows.Forms.TextBox
    Friend WithEvents VariazioneInValore As System.Windows.Forms.RadioButton
    Friend WithEvents ScontaListino As System.Windows.Forms.Button
    Friend WithEvents ValoreVariazione As System.Windows.Forms.TextBox
    Friend WithEvents RicaricaListino As System.Windows.Forms.Button
    Friend WithEvents VariazioneInPercentuale As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CodiceIvaPartenza As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CodiceIvaArrivo As System.Windows.Forms.ComboBox
    Friend WithEvents ModificaIva As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelContatore As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
