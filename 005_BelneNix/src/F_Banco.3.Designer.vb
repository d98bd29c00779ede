Partial Class F_Banco
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Banco))
        Me.PrezzoArticolo3.Text = "0,00"
        Me.PrezzoArticolo3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GroupBox6.Controls.Add(Me.CodiceArticoloPulsante2)
        Me.GroupBox6.Controls.Add(Me.Articolo2)
        Me.GroupBox6.Controls.Add(Me.ImmagineArticolo2)
        Me.GroupBox6.Controls.Add(Me.PrezzoArticolo2)
        Me.GroupBox6.Enabled = False
        Me.GroupBox6.Location = New System.Drawing.Point(259, 9)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox6.TabIndex = 123
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Tag = "2"
        '
        'CodiceArticoloPulsante2
        '
        Me.CodiceArticoloPulsante2.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante2.Name = "CodiceArticoloPulsante2"
        Me.CodiceArticoloPulsante2.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante2.TabIndex = 97
        Me.CodiceArticoloPulsante2.Tag = "2"
        Me.CodiceArticoloPulsante2.Visible = False
        '
        'Articolo2
        '
        Me.Articolo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo2.Location = New System.Drawing.Point(4, 11)
        Me.Articolo2.Name = "Articolo2"
        Me.Articolo2.Size = New System.Drawing.Size(70, 70)
        Me.Articolo2.TabIndex = 94
        Me.Articolo2.TabStop = False
        Me.Articolo2.Tag = "2"
        Me.Articolo2.Text = "-"
        Me.Articolo2.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo2
        '
        Me.ImmagineArticolo2.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo2.Image = CType(resources.GetObject("ImmagineArticolo2.Image"), System.Drawing.Image)
        Me.ImmagineArticolo2.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo2.Name = "ImmagineArticolo2"
        Me.ImmagineArticolo2.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo2.TabIndex = 95
        Me.ImmagineArticolo2.TabStop = False
        Me.ImmagineArticolo2.Tag = "2"
        '
        'PrezzoArticolo2
        '
        Me.PrezzoArticolo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo2.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo2.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo2.Name = "PrezzoArticolo2"
        Me.PrezzoArticolo2.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo2.TabIndex = 92
        Me.PrezzoArticolo2.Tag = "2"
        Me.PrezzoArticolo2.Text = "0,00"
        Me.PrezzoArticolo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pulsante1
        '
        Me.Pulsante1.BackColor = System.Drawing.Color.White
        Me.Pulsante1.Controls.Add(Me.CodiceArticoloPulsante1)
        Me.Pulsante1.Controls.Add(Me.Articolo1)
        Me.Pulsante1.Controls.Add(Me.ImmagineArticolo1)
        Me.Pulsante1.Controls.Add(Me.PrezzoArticolo1)
        Me.Pulsante1.Enabled = False
        Me.Pulsante1.Location = New System.Drawing.Point(122, 9)
        Me.Pulsante1.Name = "Pulsante1"
        Me.Pulsante1.Size = New System.Drawing.Size(132, 86)
        Me.Pulsante1.TabIndex = 122
        Me.Pulsante1.TabStop = False
        Me.Pulsante1.Tag = "1"
        '
        'CodiceArticoloPulsante1
        '
        Me.CodiceArticoloPulsante1.Location = New System.Drawing.Point(20, 37)
        Me.CodiceArticoloPulsante1.Name = "CodiceArticoloPulsante1"
        Me.CodiceArticoloPulsante1.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante1.TabIndex = 96
        Me.CodiceArticoloPulsante1.Tag = "1"
        Me.CodiceArticoloPulsante1.Visible = False
        '
        'Articolo1
        '
        Me.Articolo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo1.Location = New System.Drawing.Point(4, 11)
        Me.Articolo1.Name = "Articolo1"
        Me.Articolo1.Size = New System.Drawing.Size(70, 70)
        Me.Articolo1.TabIndex = 94
        Me.Articolo1.TabStop = False
        Me.Articolo1.Tag = "1"
        Me.Articolo1.Text = "-"
        Me.Articolo1.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo1
        '
        Me.ImmagineArticolo1.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo1.Image = CType(resources.GetObject("ImmagineArticolo1.Image"), System.Drawing.Image)
        Me.ImmagineArticolo1.Location = New System.Drawing.Point(76, 13)
        Me.ImmagineArticolo1.Name = "ImmagineArticolo1"
        Me.ImmagineArticolo1.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo1.TabIndex = 95
        Me.ImmagineArticolo1.TabStop = False
        Me.ImmagineArticolo1.Tag = "1"
        '
        'PrezzoArticolo1
        '
        Me.PrezzoArticolo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo1.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo1.Name = "PrezzoArticolo1"
        Me.PrezzoArticolo1.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo1.TabIndex = 92
        Me.PrezzoArticolo1.Tag = "1"
        Me.PrezzoArticolo1.Text = "0,00"
        Me.PrezzoArticolo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CodiceArticoloPulsante8)
        Me.GroupBox7.Controls.Add(Me.Articolo8)
        Me.GroupBox7.Controls.Add(Me.ImmagineArticolo8)
        Me.GroupBox7.Controls.Add(Me.PrezzoArticolo8)
        Me.GroupBox7.Enabled = False
        Me.GroupBox7.Location = New System.Drawing.Point(396, 98)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox7.TabIndex = 129
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Tag = "8"
        '
        'CodiceArticoloPulsante8
        '
        Me.CodiceArticoloPulsante8.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante8.Name = "CodiceArticoloPulsante8"
        Me.CodiceArticoloPulsante8.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante8.TabIndex = 97
        Me.CodiceArticoloPulsante8.Tag = "8"
        Me.CodiceArticoloPulsante8.Visible = False
        '
        'Articolo8
        '
        Me.Articolo8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo8.Location = New System.Drawing.Point(4, 11)
        Me.Articolo8.Name = "Articolo8"
        Me.Articolo8.Size = New System.Drawing.Size(70, 70)
        Me.Articolo8.TabIndex = 91
        Me.Articolo8.TabStop = False
        Me.Articolo8.Tag = "8"
        Me.Articolo8.Text = "-"
        Me.Articolo8.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo8
        '
        Me.ImmagineArticolo8.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo8.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo8.Image = CType(resources.GetObject("ImmagineArticolo8.Image"), System.Drawing.Image)
        Me.ImmagineArticolo8.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo8.Name = "ImmagineArticolo8"
        Me.ImmagineArticolo8.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo8.TabIndex = 93
        Me.ImmagineArticolo8.TabStop = False
        Me.ImmagineArticolo8.Tag = "8"
        '
        'PrezzoArticolo8
        '
        Me.PrezzoArticolo8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo8.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo8.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo8.Name = "PrezzoArticolo8"
        Me.PrezzoArticolo8.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo8.TabIndex = 92
        Me.PrezzoArticolo8.Tag = "8"
        Me.PrezzoArticolo8.Text = "0,00"
        Me.PrezzoArticolo8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.CodiceArticoloPulsante7)
        Me.GroupBox8.Controls.Add(Me.Articolo7)
        Me.GroupBox8.Controls.Add(Me.ImmagineArticolo7)
        Me.GroupBox8.Controls.Add(Me.PrezzoArticolo7)
        Me.GroupBox8.Enabled = False
        Me.GroupBox8.Location = New System.Drawing.Point(259, 98)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox8.TabIndex = 128
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Tag = "7"
        '
        'CodiceArticoloPulsante7
        '
        Me.CodiceArticoloPulsante7.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante7.Name = "CodiceArticoloPulsante7"
        Me.CodiceArticoloPulsante7.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante7.TabIndex = 97
        Me.CodiceArticoloPulsante7.Tag = "7"
        Me.CodiceArticoloPulsante7.Visible = False
        '
        'Articolo7
        '
        Me.Articolo7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo7.Location = New System.Drawing.Point(4, 11)
        Me.Articolo7.Name = "Articolo7"
        Me.Articolo7.Size = New System.Drawing.Size(70, 70)
        Me.Articolo7.TabIndex = 91
        Me.Articolo7.TabStop = False
        Me.Articolo7.Tag = "7"
        Me.Articolo7.Text = "-"
        Me.Articolo7.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo7
        '
        Me.ImmagineArticolo7.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo7.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo7.Image = CType(resources.GetObject("ImmagineArticolo7.Image"), System.Drawing.Image)
        Me.ImmagineArticolo7.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo7.Name = "ImmagineArticolo7"
        Me.ImmagineArticolo7.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo7.TabIndex = 93
        Me.ImmagineArticolo7.TabStop = False
        Me.ImmagineArticolo7.Tag = "7"
        '
        'PrezzoArticolo7
        '
        Me.PrezzoArticolo7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo7.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo7.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo7.Name = "PrezzoArticolo7"
        Me.PrezzoArticolo7.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo7.TabIndex = 92
        Me.PrezzoArticolo7.Tag = "7"
        Me.PrezzoArticolo7.Text = "0,00"
        Me.PrezzoArticolo7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.CodiceArticoloPulsante6)
        Me.GroupBox9.Controls.Add(Me.Articolo6)
        Me.GroupBox9.Controls.Add(Me.ImmagineArticolo6)
        Me.GroupBox9.Controls.Add(Me.PrezzoArticolo6)
        Me.GroupBox9.Enabled = False
        Me.GroupBox9.Location = New System.Drawing.Point(122, 98)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox9.TabIndex = 127
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Tag = "6"
        '
        'CodiceArticoloPulsante6
        '
        Me.CodiceArticoloPulsante6.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante6.Name = "CodiceArticoloPulsante6"
        Me.CodiceArticoloPulsante6.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante6.TabIndex = 97
        Me.CodiceArticoloPulsante6.Tag = "6"
        Me.CodiceArticoloPulsante6.Visible = False
        '
        'Articolo6
        '
        Me.Articolo6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo6.Location = New System.Drawing.Point(4, 11)
        Me.Articolo6.Name = "Articolo6"
        Me.Articolo6.Size = New System.Drawing.Size(70, 70)
        Me.Articolo6.TabIndex = 91
        Me.Articolo6.TabStop = False
        Me.Articolo6.Tag = "6"
        Me.Articolo6.Text = "-"
        Me.Articolo6.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo6
        '
        Me.ImmagineArticolo6.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo6.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo6.Image = CType(resources.GetObject("ImmagineArticolo6.Image"), System.Drawing.Image)
        Me.ImmagineArticolo6.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo6.Name = "ImmagineArticolo6"
        Me.ImmagineArticolo6.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo6.TabIndex = 93
        Me.ImmagineArticolo6.TabStop = False
        Me.ImmagineArticolo6.Tag = "6"
        '
        'PrezzoArticolo6
        '
        Me.PrezzoArticolo6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo6.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo6.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo6.Name = "PrezzoArticolo6"
        Me.PrezzoArticolo6.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo6.TabIndex = 92
        Me.PrezzoArticolo6.Tag = "6"
        Me.PrezzoArticolo6.Text = "0,00"
        Me.PrezzoArticolo6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.CodiceArticoloPulsante5)
        Me.GroupBox10.Controls.Add(Me.Articolo5)
        Me.GroupBox10.Controls.Add(Me.ImmagineArticolo5)
        Me.GroupBox10.Controls.Add(Me.PrezzoArticolo5)
        Me.GroupBox10.Enabled = False
        Me.GroupBox10.Location = New System.Drawing.Point(670, 9)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox10.TabIndex = 126
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Tag = "5"
        '
        'CodiceArticoloPulsante5
        '
        Me.CodiceArticoloPulsante5.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante5.Name = "CodiceArticoloPulsante5"
        Me.CodiceArticoloPulsante5.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante5.TabIndex = 97
        Me.CodiceArticoloPulsante5.Tag = "5"
        Me.CodiceArticoloPulsante5.Visible = False
        '
        'Articolo5
        '
        Me.Articolo5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo5.Location = New System.Drawing.Point(4, 11)
        Me.Articolo5.Name = "Articolo5"
        Me.Articolo5.Size = New System.Drawing.Size(70, 70)
        Me.Articolo5.TabIndex = 91
        Me.Articolo5.TabStop = False
        Me.Articolo5.Tag = "5"
        Me.Articolo5.Text = "-"
        Me.Articolo5.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo5
        '
        Me.ImmagineArticolo5.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo5.Image = CType(resources.GetObject("ImmagineArticolo5.Image"), System.Drawing.Image)
        Me.ImmagineArticolo5.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo5.Name = "ImmagineArticolo5"
        Me.ImmagineArticolo5.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo5.TabIndex = 93
        Me.ImmagineArticolo5.TabStop = False
        Me.ImmagineArticolo5.Tag = "5"
        '
        'PrezzoArticolo5
        '
        Me.PrezzoArticolo5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo5.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo5.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo5.Name = "PrezzoArticolo5"
        Me.PrezzoArticolo5.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo5.TabIndex = 92
        Me.PrezzoArticolo5.Tag = "5"
        Me.PrezzoArticolo5.Text = "0,00"
        Me.PrezzoArticolo5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.CodiceArticoloPulsante12)
        Me.GroupBox11.Controls.Add(Me.Articolo12)
        Me.GroupBox11.Controls.Add(Me.ImmagineArticolo12)
        Me.GroupBox11.Controls.Add(Me.PrezzoArticolo12)
        Me.GroupBox11.Enabled = False
        Me.GroupBox11.Location = New System.Drawing.Point(259, 187)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox11.TabIndex = 133
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Tag = "12"
        '
        'CodiceArticoloPulsante12
        '
        Me.CodiceArticoloPulsante12.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante12.Name = "CodiceArticoloPulsante12"
        Me.CodiceArticoloPulsante12.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante12.TabIndex = 97
        Me.CodiceArticoloPulsante12.Tag = "12"
        Me.CodiceArticoloPulsante12.Visible = False
        '
        'Articolo12
        '
        Me.Articolo12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo12.Location = New System.Drawing.Point(4, 11)
        Me.Articolo12.Name = "Articolo12"
        Me.Articolo12.Size = New System.Drawing.Size(70, 70)
        Me.Articolo12.TabIndex = 91
        Me.Articolo12.TabStop = False
        Me.Articolo12.Tag = "12"
        Me.Articolo12.Text = "-"
        Me.Articolo12.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo12
        '
        Me.ImmagineArticolo12.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo12.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo12.Image = CType(resources.GetObject("ImmagineArticolo12.Image"), System.Drawing.Image)
        Me.ImmagineArticolo12.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo12.Name = "ImmagineArticolo12"
        Me.ImmagineArticolo12.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo12.TabIndex = 93
        Me.ImmagineArticolo12.TabStop = False
        Me.ImmagineArticolo12.Tag = "12"
        '
        'PrezzoArticolo12
        '
        Me.PrezzoArticolo12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo12.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo12.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo12.Name = "PrezzoArticolo12"
        Me.PrezzoArticolo12.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo12.TabIndex = 92
        Me.PrezzoArticolo12.Tag = "12"
        Me.PrezzoArticolo12.Text = "0,00"
        Me.PrezzoArticolo12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.CodiceArticoloPulsante11)
        Me.GroupBox12.Controls.Add(Me.Articolo11)
        Me.GroupBox12.Controls.Add(Me.ImmagineArticolo11)
        Me.GroupBox12.Controls.Add(Me.PrezzoArticolo11)
        Me.GroupBox12.Enabled = False
        Me.GroupBox12.Location = New System.Drawing.Point(122, 187)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox12.TabIndex = 132
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Tag = "11"
        '
        'CodiceArticoloPulsante11
        '
        Me.CodiceArticoloPulsante11.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante11.Name = "CodiceArticoloPulsante11"
        Me.CodiceArticoloPulsante11.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante11.TabIndex = 97
        Me.CodiceArticoloPulsante11.Tag = "11"
        Me.CodiceArticoloPulsante11.Visible = False
        '
        'Articolo11
        '
        Me.Articolo11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo11.Location = New System.Drawing.Point(4, 11)
        Me.Articolo11.Name = "Articolo11"
        Me.Articolo11.Size = New System.Drawing.Size(70, 70)
        Me.Articolo11.TabIndex = 91
        Me.Articolo11.TabStop = False
        Me.Articolo11.Tag = "11"
        Me.Articolo11.Text = "-"
        Me.Articolo11.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo11
        '
        Me.ImmagineArticolo11.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo11.Image = CType(resources.GetObject("ImmagineArticolo11.Image"), System.Drawing.Image)
        Me.ImmagineArticolo11.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo11.Name = "ImmagineArticolo11"
        Me.ImmagineArticolo11.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo11.TabIndex = 93
        Me.ImmagineArticolo11.TabStop = False
        Me.ImmagineArticolo11.Tag = "11"
        '
        'PrezzoArticolo11
        '
        Me.PrezzoArticolo11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo11.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo11.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo11.Name = "PrezzoArticolo11"
        Me.PrezzoArticolo11.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo11.TabIndex = 92
        Me.PrezzoArticolo11.Tag = "11"
        Me.PrezzoArticolo11.Text = "0,00"
        Me.PrezzoArticolo11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.CodiceArticoloPulsante10)
        Me.GroupBox13.Controls.Add(Me.Articolo10)
        Me.GroupBox13.Controls.Add(Me.ImmagineArticolo10)
        Me.GroupBox13.Controls.Add(Me.PrezzoArticolo10)
        Me.GroupBox13.Enabled = False
        Me.GroupBox13.Location = New System.Drawing.Point(670, 98)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox13.TabIndex = 131
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Tag = "10"
        '
        'CodiceArticoloPulsante10
        '
        Me.CodiceArticoloPulsante10.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante10.Name = "CodiceArticoloPulsante10"
        Me.CodiceArticoloPulsante10.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante10.TabIndex = 97
        Me.CodiceArticoloPulsante10.Tag = "10"
        Me.CodiceArticoloPulsante10.Visible = False
        '
        'Articolo10
        '
        Me.Articolo10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo10.Location = New System.Drawing.Point(4, 11)
        Me.Articolo10.Name = "Articolo10"
        Me.Articolo10.Size = New System.Drawing.Size(70, 70)
        Me.Articolo10.TabIndex = 91
        Me.Articolo10.TabStop = False
        Me.Articolo10.Tag = "10"
        Me.Articolo10.Text = "-"
        Me.Articolo10.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo10
        '
        Me.ImmagineArticolo10.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo10.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo10.Image = CType(resources.GetObject("ImmagineArticolo10.Image"), System.Drawing.Image)
        Me.ImmagineArticolo10.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo10.Name = "ImmagineArticolo10"
        Me.ImmagineArticolo10.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo10.TabIndex = 93
        Me.ImmagineArticolo10.TabStop = False
        Me.ImmagineArticolo10.Tag = "10"
        '
        'PrezzoArticolo10
        '
        Me.PrezzoArticolo10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo10.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo10.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo10.Name = "PrezzoArticolo10"
        Me.PrezzoArticolo10.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo10.TabIndex = 92
        Me.PrezzoArticolo10.Tag = "10"
        Me.PrezzoArticolo10.Text = "0,00"
        Me.PrezzoArticolo10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.CodiceArticoloPulsante16)
        Me.GroupBox15.Controls.Add(Me.Articolo16)
        Me.GroupBox15.Controls.Add(Me.ImmagineArticolo16)
        Me.GroupBox15.Controls.Add(Me.PrezzoArticolo16)
        Me.GroupBox15.Enabled = False
        Me.GroupBox15.Location = New System.Drawing.Point(122, 276)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox15.TabIndex = 137
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Tag = "16"
        '
        'CodiceArticoloPulsante16
        '
        Me.CodiceArticoloPulsante16.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante16.Name = "CodiceArticoloPulsante16"
        Me.CodiceArticoloPulsante16.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante16.TabIndex = 97
        Me.CodiceArticoloPulsante16.Tag = "16"
        Me.CodiceArticoloPulsante16.Visible = False
        '
        'Articolo16
        '
        Me.Articolo16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo16.Location = New System.Drawing.Point(4, 11)
        Me.Articolo16.Name = "Articolo16"
        Me.Articolo16.Size = New System.Drawing.Size(70, 70)
        Me.Articolo16.TabIndex = 91
        Me.Articolo16.TabStop = False
        Me.Articolo16.Tag = "16"
        Me.Articolo16.Text = "-"
        Me.Articolo16.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo16
        '
        Me.ImmagineArticolo16.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo16.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo16.Image = CType(resources.GetObject("ImmagineArticolo16.Image"), System.Drawing.Image)
        Me.ImmagineArticolo16.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo16.Name = "ImmagineArticolo16"
        Me.ImmagineArticolo16.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo16.TabIndex = 93
        Me.ImmagineArticolo16.TabStop = False
        Me.ImmagineArticolo16.Tag = "16"
        '
        'PrezzoArticolo16
        '
        Me.PrezzoArticolo16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo16.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo16.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo16.Name = "PrezzoArticolo16"
        Me.PrezzoArticolo16.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo16.TabIndex = 92
        Me.PrezzoArticolo16.Tag = "16"
        Me.PrezzoArticolo16.Text = "0,00"
        Me.PrezzoArticolo16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CodiceArticoloPulsante15)
        Me.GroupBox16.Controls.Add(Me.Articolo15)
        Me.GroupBox16.Controls.Add(Me.ImmagineArticolo15)
        Me.GroupBox16.Controls.Add(Me.PrezzoArticolo15)
        Me.GroupBox16.Enabled = False
        Me.GroupBox16.Location = New System.Drawing.Point(670, 187)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox16.TabIndex = 136
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Tag = "15"
        '
        'CodiceArticoloPulsante15
        '
        Me.CodiceArticoloPulsante15.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante15.Name = "CodiceArticoloPulsante15"
        Me.CodiceArticoloPulsante15.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante15.TabIndex = 97
        Me.CodiceArticoloPulsante15.Tag = "15"
        Me.CodiceArticoloPulsante15.Visible = False
        '
        'Articolo15
        '
        Me.Articolo15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo15.Location = New System.Drawing.Point(4, 11)
        Me.Articolo15.Name = "Articolo15"
        Me.Articolo15.Size = New System.Drawing.Size(70, 70)
        Me.Articolo15.TabIndex = 91
        Me.Articolo15.TabStop = False
        Me.Articolo15.Tag = "15"
        Me.Articolo15.Text = "-"
        Me.Articolo15.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo15
        '
        Me.ImmagineArticolo15.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo15.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo15.Image = CType(resources.GetObject("ImmagineArticolo15.Image"), System.Drawing.Image)
        Me.ImmagineArticolo15.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo15.Name = "ImmagineArticolo15"
        Me.ImmagineArticolo15.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo15.TabIndex = 93
        Me.ImmagineArticolo15.TabStop = False
        Me.ImmagineArticolo15.Tag = "15"
        '
        'PrezzoArticolo15
        '
        Me.PrezzoArticolo15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo15.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo15.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo15.Name = "PrezzoArticolo15"
        Me.PrezzoArticolo15.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo15.TabIndex = 92
        Me.PrezzoArticolo15.Tag = "15"
        Me.PrezzoArticolo15.Text = "0,00"
        Me.PrezzoArticolo15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.CodiceArticoloPulsante14)
        Me.GroupBox17.Controls.Add(Me.Articolo14)
        Me.GroupBox17.Controls.Add(Me.ImmagineArticolo14)
        Me.GroupBox17.Controls.Add(Me.PrezzoArticolo14)
        Me.GroupBox17.Enabled = False
        Me.GroupBox17.Location = New System.Drawing.Point(533, 187)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox17.TabIndex = 135
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Tag = "14"
        '
        'CodiceArticoloPulsante14
        '
        Me.CodiceArticoloPulsante14.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante14.Name = "CodiceArticoloPulsante14"
        Me.CodiceArticoloPulsante14.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante14.TabIndex = 97
        Me.CodiceArticoloPulsante14.Tag = "14"
        Me.CodiceArticoloPulsante14.Visible = False
        '
        'Articolo14
        '
        Me.Articolo14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo14.Location = New System.Drawing.Point(4, 11)
        Me.Articolo14.Name = "Articolo14"
        Me.Articolo14.Size = New System.Drawing.Size(70, 70)
        Me.Articolo14.TabIndex = 91
        Me.Articolo14.TabStop = False
        Me.Articolo14.Tag = "14"
        Me.Articolo14.Text = "-"
        Me.Articolo14.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo14
        '
        Me.ImmagineArticolo14.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo14.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo14.Image = CType(resources.GetObject("ImmagineArticolo14.Image"), System.Drawing.Image)
        Me.ImmagineArticolo14.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo14.Name = "ImmagineArticolo14"
        Me.ImmagineArticolo14.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo14.TabIndex = 93
        Me.ImmagineArticolo14.TabStop = False
        Me.ImmagineArticolo14.Tag = "14"
        '
        'PrezzoArticolo14
        '
        Me.PrezzoArticolo14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo14.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo14.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo14.Name = "PrezzoArticolo14"
        Me.PrezzoArticolo14.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo14.TabIndex = 92
        Me.PrezzoArticolo14.Tag = "14"
        Me.PrezzoArticolo14.Text = "0,00"
        Me.PrezzoArticolo14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.CodiceArticoloPulsante13)
        Me.GroupBox18.Controls.Add(Me.Articolo13)
        Me.GroupBox18.Controls.Add(Me.ImmagineArticolo13)
        Me.GroupBox18.Controls.Add(Me.PrezzoArticolo13)
        Me.GroupBox18.Enabled = False
        Me.GroupBox18.Location = New System.Drawing.Point(396, 187)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox18.TabIndex = 134
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Tag = "13"
        '
        'CodiceArticoloPulsante13
        '
        Me.CodiceArticoloPulsante13.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante13.Name = "CodiceArticoloPulsante13"
        Me.CodiceArticoloPulsante13.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante13.TabIndex = 97
        Me.CodiceArticoloPulsante13.Tag = "13"
        Me.CodiceArticoloPulsante13.Visible = False
        '
        'Articolo13
        '
        Me.Articolo13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo13.Location = New System.Drawing.Point(4, 11)
        Me.Articolo13.Name = "Articolo13"
        Me.Articolo13.Size = New System.Drawing.Size(70, 70)
        Me.Articolo13.TabIndex = 91
        Me.Articolo13.TabStop = False
        Me.Articolo13.Tag = "13"
        Me.Articolo13.Text = "-"
        Me.Articolo13.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo13
        '
        Me.ImmagineArticolo13.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo13.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo13.Image = CType(resources.GetObject("ImmagineArticolo13.Image"), System.Drawing.Image)
        Me.ImmagineArticolo13.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo13.Name = "ImmagineArticolo13"
        Me.ImmagineArticolo13.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo13.TabIndex = 93
        Me.ImmagineArticolo13.TabStop = False
        Me.ImmagineArticolo13.Tag = "13"
        '
        'PrezzoArticolo13
        '
        Me.PrezzoArticolo13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo13.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo13.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo13.Name = "PrezzoArticolo13"
        Me.PrezzoArticolo13.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo13.TabIndex = 92
        Me.PrezzoArticolo13.Tag = "13"
        Me.PrezzoArticolo13.Text = "0,00"
        Me.PrezzoArticolo13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.CodiceArticoloPulsante20)
        Me.GroupBox19.Controls.Add(Me.Articolo20)
        Me.GroupBox19.Controls.Add(Me.ImmagineArticolo20)
        Me.GroupBox19.Controls.Add(Me.PrezzoArticolo20)
        Me.GroupBox19.Enabled = False
        Me.GroupBox19.Location = New System.Drawing.Point(670, 276)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox19.TabIndex = 141
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Tag = "20"
        '
        'CodiceArticoloPulsante20
        '
        Me.CodiceArticoloPulsante20.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante20.Name = "CodiceArticoloPulsante20"
        Me.CodiceArticoloPulsante20.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante20.TabIndex = 97
        Me.CodiceArticoloPulsante20.Tag = "20"
        Me.CodiceArticoloPulsante20.Visible = False
        '
        'Articolo20
        '
        Me.Articolo20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo20.Location = New System.Drawing.Point(4, 11)
        Me.Articolo20.Name = "Articolo20"
        Me.Articolo20.Size = New System.Drawing.Size(70, 70)
        Me.Articolo20.TabIndex = 91
        Me.Articolo20.TabStop = False
        Me.Articolo20.Tag = "20"
        Me.Articolo20.Text = "-"
        Me.Articolo20.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo20
        '
        Me.ImmagineArticolo20.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo20.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo20.Image = CType(resources.GetObject("ImmagineArticolo20.Image"), System.Drawing.Image)
        Me.ImmagineArticolo20.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo20.Name = "ImmagineArticolo20"
        Me.ImmagineArticolo20.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo20.TabIndex = 93
        Me.ImmagineArticolo20.TabStop = False
        Me.ImmagineArticolo20.Tag = "20"
        '
        'PrezzoArticolo20
        '
        Me.PrezzoArticolo20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo20.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo20.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo20.Name = "PrezzoArticolo20"
        Me.PrezzoArticolo20.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo20.TabIndex = 92
        Me.PrezzoArticolo20.Tag = "20"
        Me.PrezzoArticolo20.Text = "0,00"
        Me.PrezzoArticolo20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.CodiceArticoloPulsante19)
        Me.GroupBox20.Controls.Add(Me.Articolo19)
        Me.GroupBox20.Controls.Add(Me.ImmagineArticolo19)
        Me.GroupBox20.Controls.Add(Me.PrezzoArticolo19)
        Me.GroupBox20.Enabled = False
        Me.GroupBox20.Location = New System.Drawing.Point(533, 276)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox20.TabIndex = 140
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Tag = "19"
        '
        'CodiceArticoloPulsante19
        '
        Me.CodiceArticoloPulsante19.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante19.Name = "CodiceArticoloPulsante19"
        Me.CodiceArticoloPulsante19.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante19.TabIndex = 97
        Me.CodiceArticoloPulsante19.Tag = "19"
        Me.CodiceArticoloPulsante19.Visible = False
        '
        'Articolo19
        '
        Me.Articolo19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo19.Location = New System.Drawing.Point(4, 11)
        Me.Articolo19.Name = "Articolo19"
        Me.Articolo19.Size = New System.Drawing.Size(70, 70)
        Me.Articolo19.TabIndex = 91
        Me.Articolo19.TabStop = False
        Me.Articolo19.Tag = "19"
        Me.Articolo19.Text = "-"
        Me.Articolo19.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo19
        '
        Me.ImmagineArticolo19.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo19.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo19.Image = CType(resources.GetObject("ImmagineArticolo19.Image"), System.Drawing.Image)
        Me.ImmagineArticolo19.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo19.Name = "ImmagineArticolo19"
        Me.ImmagineArticolo19.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo19.TabIndex = 93
        Me.ImmagineArticolo19.TabStop = False
        Me.ImmagineArticolo19.Tag = "19"
        '
        'PrezzoArticolo19
        '
        Me.PrezzoArticolo19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo19.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo19.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo19.Name = "PrezzoArticolo19"
        Me.PrezzoArticolo19.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo19.TabIndex = 92
        Me.PrezzoArticolo19.Tag = "19"
        Me.PrezzoArticolo19.Text = "0,00"
        Me.PrezzoArticolo19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.CodiceArticoloPulsante18)
        Me.GroupBox21.Controls.Add(Me.Articolo18)
        Me.GroupBox21.Controls.Add(Me.ImmagineArticolo18)
        Me.GroupBox21.Controls.Add(Me.PrezzoArticolo18)
        Me.GroupBox21.Enabled = False
        Me.GroupBox21.Location = New System.Drawing.Point(396, 276)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox21.TabIndex = 139
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Tag = "18"
        '
        'CodiceArticoloPulsante18
        '
        Me.CodiceArticoloPulsante18.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante18.Name = "CodiceArticoloPulsante18"
        Me.CodiceArticoloPulsante18.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante18.TabIndex = 97
        Me.CodiceArticoloPulsante18.Tag = "18"
        Me.CodiceArticoloPulsante18.Visible = False
        '
        'Articolo18
        '
        Me.Articolo18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo18.Location = New System.Drawing.Point(4, 11)
        Me.Articolo18.Name = "Articolo18"
        Me.Articolo18.Size = New System.Drawing.Size(70, 70)
        Me.Articolo18.TabIndex = 91
        Me.Articolo18.TabStop = False
        Me.Articolo18.Tag = "18"
        Me.Articolo18.Text = "-"
        Me.Articolo18.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo18
        '
        Me.ImmagineArticolo18.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo18.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo18.Image = CType(resources.GetObject("ImmagineArticolo18.Image"), System.Drawing.Image)
        Me.ImmagineArticolo18.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo18.Name = "ImmagineArticolo18"
        Me.ImmagineArticolo18.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo18.TabIndex = 93
        Me.ImmagineArticolo18.TabStop = False
        Me.ImmagineArticolo18.Tag = "18"
        '
        'PrezzoArticolo18
        '
        Me.PrezzoArticolo18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo18.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo18.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo18.Name = "PrezzoArticolo18"
        Me.PrezzoArticolo18.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo18.TabIndex = 92
        Me.PrezzoArticolo18.Tag = "18"
        Me.PrezzoArticolo18.Text = "0,00"
        Me.PrezzoArticolo18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.CodiceArticoloPulsante17)
        Me.GroupBox22.Controls.Add(Me.Articolo17)
        Me.GroupBox22.Controls.Add(Me.ImmagineArticolo17)
        Me.GroupBox22.Controls.Add(Me.PrezzoArticolo17)
        Me.GroupBox22.Enabled = False
        Me.GroupBox22.Location = New System.Drawing.Point(259, 276)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox22.TabIndex = 138
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Tag = "17"
        '
        'CodiceArticoloPulsante17
        '
        Me.CodiceArticoloPulsante17.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante17.Name = "CodiceArticoloPulsante17"
        Me.CodiceArticoloPulsante17.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante17.TabIndex = 97
        Me.CodiceArticoloPulsante17.Tag = "17"
        Me.CodiceArticoloPulsante17.Visible = False
        '
        'Articolo17
        '
        Me.Articolo17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo17.Location = New System.Drawing.Point(4, 11)
        Me.Articolo17.Name = "Articolo17"
        Me.Articolo17.Size = New System.Drawing.Size(70, 70)
        Me.Articolo17.TabIndex = 91
        Me.Articolo17.TabStop = False
        Me.Articolo17.Tag = "17"
        Me.Articolo17.Text = "-"
        Me.Articolo17.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo17
        '
        Me.ImmagineArticolo17.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo17.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo17.Image = CType(resources.GetObject("ImmagineArticolo17.Image"), System.Drawing.Image)
        Me.ImmagineArticolo17.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo17.Name = "ImmagineArticolo17"
        Me.ImmagineArticolo17.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo17.TabIndex = 93
        Me.ImmagineArticolo17.TabStop = False
        Me.ImmagineArticolo17.Tag = "17"
        '
        'PrezzoArticolo17
        '
        Me.PrezzoArticolo17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo17.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo17.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo17.Name = "PrezzoArticolo17"
        Me.PrezzoArticolo17.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo17.TabIndex = 92
        Me.PrezzoArticolo17.Tag = "17"
        Me.PrezzoArticolo17.Text = "0,00"
        Me.PrezzoArticolo17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    End Sub

End Class
