Partial Class F_Banco
    Inherits System.Windows.Forms.Form


    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Banco))
        Me.GroupBox23.Controls.Add(Me.CodiceArticoloPulsante24)
        Me.GroupBox23.Controls.Add(Me.Articolo24)
        Me.GroupBox23.Controls.Add(Me.ImmagineArticolo24)
        Me.GroupBox23.Controls.Add(Me.PrezzoArticolo24)
        Me.GroupBox23.Enabled = False
        Me.GroupBox23.Location = New System.Drawing.Point(533, 365)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox23.TabIndex = 145
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Tag = "24"
        '
        'CodiceArticoloPulsante24
        '
        Me.CodiceArticoloPulsante24.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante24.Name = "CodiceArticoloPulsante24"
        Me.CodiceArticoloPulsante24.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante24.TabIndex = 97
        Me.CodiceArticoloPulsante24.Tag = "24"
        Me.CodiceArticoloPulsante24.Visible = False
        '
        'Articolo24
        '
        Me.Articolo24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo24.Location = New System.Drawing.Point(4, 11)
        Me.Articolo24.Name = "Articolo24"
        Me.Articolo24.Size = New System.Drawing.Size(70, 70)
        Me.Articolo24.TabIndex = 91
        Me.Articolo24.TabStop = False
        Me.Articolo24.Tag = "24"
        Me.Articolo24.Text = "-"
        Me.Articolo24.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo24
        '
        Me.ImmagineArticolo24.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo24.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo24.Image = CType(resources.GetObject("ImmagineArticolo24.Image"), System.Drawing.Image)
        Me.ImmagineArticolo24.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo24.Name = "ImmagineArticolo24"
        Me.ImmagineArticolo24.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo24.TabIndex = 93
        Me.ImmagineArticolo24.TabStop = False
        Me.ImmagineArticolo24.Tag = "24"
        '
        'PrezzoArticolo24
        '
        Me.PrezzoArticolo24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo24.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo24.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo24.Name = "PrezzoArticolo24"
        Me.PrezzoArticolo24.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo24.TabIndex = 92
        Me.PrezzoArticolo24.Tag = "24"
        Me.PrezzoArticolo24.Text = "0,00"
        Me.PrezzoArticolo24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.CodiceArticoloPulsante23)
        Me.GroupBox24.Controls.Add(Me.Articolo23)
        Me.GroupBox24.Controls.Add(Me.ImmagineArticolo23)
        Me.GroupBox24.Controls.Add(Me.PrezzoArticolo23)
        Me.GroupBox24.Enabled = False
        Me.GroupBox24.Location = New System.Drawing.Point(396, 365)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox24.TabIndex = 144
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Tag = "23"
        '
        'CodiceArticoloPulsante23
        '
        Me.CodiceArticoloPulsante23.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante23.Name = "CodiceArticoloPulsante23"
        Me.CodiceArticoloPulsante23.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante23.TabIndex = 97
        Me.CodiceArticoloPulsante23.Tag = "23"
        Me.CodiceArticoloPulsante23.Visible = False
        '
        'Articolo23
        '
        Me.Articolo23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo23.Location = New System.Drawing.Point(4, 11)
        Me.Articolo23.Name = "Articolo23"
        Me.Articolo23.Size = New System.Drawing.Size(70, 70)
        Me.Articolo23.TabIndex = 91
        Me.Articolo23.TabStop = False
        Me.Articolo23.Tag = "23"
        Me.Articolo23.Text = "-"
        Me.Articolo23.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo23
        '
        Me.ImmagineArticolo23.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo23.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo23.Image = CType(resources.GetObject("ImmagineArticolo23.Image"), System.Drawing.Image)
        Me.ImmagineArticolo23.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo23.Name = "ImmagineArticolo23"
        Me.ImmagineArticolo23.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo23.TabIndex = 93
        Me.ImmagineArticolo23.TabStop = False
        Me.ImmagineArticolo23.Tag = "23"
        '
        'PrezzoArticolo23
        '
        Me.PrezzoArticolo23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo23.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo23.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo23.Name = "PrezzoArticolo23"
        Me.PrezzoArticolo23.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo23.TabIndex = 92
        Me.PrezzoArticolo23.Tag = "23"
        Me.PrezzoArticolo23.Text = "0,00"
        Me.PrezzoArticolo23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.CodiceArticoloPulsante22)
        Me.GroupBox25.Controls.Add(Me.Articolo22)
        Me.GroupBox25.Controls.Add(Me.ImmagineArticolo22)
        Me.GroupBox25.Controls.Add(Me.PrezzoArticolo22)
        Me.GroupBox25.Enabled = False
        Me.GroupBox25.Location = New System.Drawing.Point(259, 365)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox25.TabIndex = 143
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Tag = "22"
        '
        'CodiceArticoloPulsante22
        '
        Me.CodiceArticoloPulsante22.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante22.Name = "CodiceArticoloPulsante22"
        Me.CodiceArticoloPulsante22.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante22.TabIndex = 97
        Me.CodiceArticoloPulsante22.Tag = "22"
        Me.CodiceArticoloPulsante22.Visible = False
        '
        'Articolo22
        '
        Me.Articolo22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo22.Location = New System.Drawing.Point(4, 11)
        Me.Articolo22.Name = "Articolo22"
        Me.Articolo22.Size = New System.Drawing.Size(70, 70)
        Me.Articolo22.TabIndex = 91
        Me.Articolo22.TabStop = False
        Me.Articolo22.Tag = "22"
        Me.Articolo22.Text = "-"
        Me.Articolo22.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo22
        '
        Me.ImmagineArticolo22.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo22.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo22.Image = CType(resources.GetObject("ImmagineArticolo22.Image"), System.Drawing.Image)
        Me.ImmagineArticolo22.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo22.Name = "ImmagineArticolo22"
        Me.ImmagineArticolo22.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo22.TabIndex = 93
        Me.ImmagineArticolo22.TabStop = False
        Me.ImmagineArticolo22.Tag = "22"
        '
        'PrezzoArticolo22
        '
        Me.PrezzoArticolo22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo22.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo22.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo22.Name = "PrezzoArticolo22"
        Me.PrezzoArticolo22.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo22.TabIndex = 92
        Me.PrezzoArticolo22.Tag = "22"
        Me.PrezzoArticolo22.Text = "0,00"
        Me.PrezzoArticolo22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.CodiceArticoloPulsante21)
        Me.GroupBox26.Controls.Add(Me.Articolo21)
        Me.GroupBox26.Controls.Add(Me.ImmagineArticolo21)
        Me.GroupBox26.Controls.Add(Me.PrezzoArticolo21)
        Me.GroupBox26.Enabled = False
        Me.GroupBox26.Location = New System.Drawing.Point(122, 365)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox26.TabIndex = 142
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Tag = "21"
        '
        'CodiceArticoloPulsante21
        '
        Me.CodiceArticoloPulsante21.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante21.Name = "CodiceArticoloPulsante21"
        Me.CodiceArticoloPulsante21.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante21.TabIndex = 97
        Me.CodiceArticoloPulsante21.Tag = "21"
        Me.CodiceArticoloPulsante21.Visible = False
        '
        'Articolo21
        '
        Me.Articolo21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo21.Location = New System.Drawing.Point(4, 11)
        Me.Articolo21.Name = "Articolo21"
        Me.Articolo21.Size = New System.Drawing.Size(70, 70)
        Me.Articolo21.TabIndex = 91
        Me.Articolo21.TabStop = False
        Me.Articolo21.Tag = "21"
        Me.Articolo21.Text = "-"
        Me.Articolo21.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo21
        '
        Me.ImmagineArticolo21.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo21.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo21.Image = CType(resources.GetObject("ImmagineArticolo21.Image"), System.Drawing.Image)
        Me.ImmagineArticolo21.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo21.Name = "ImmagineArticolo21"
        Me.ImmagineArticolo21.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo21.TabIndex = 93
        Me.ImmagineArticolo21.TabStop = False
        Me.ImmagineArticolo21.Tag = "21"
        '
        'PrezzoArticolo21
        '
        Me.PrezzoArticolo21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo21.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo21.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo21.Name = "PrezzoArticolo21"
        Me.PrezzoArticolo21.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo21.TabIndex = 92
        Me.PrezzoArticolo21.Tag = "21"
        Me.PrezzoArticolo21.Text = "0,00"
        Me.PrezzoArticolo21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.CodiceArticoloPulsante28)
        Me.GroupBox27.Controls.Add(Me.Articolo28)
        Me.GroupBox27.Controls.Add(Me.ImmagineArticolo28)
        Me.GroupBox27.Controls.Add(Me.PrezzoArticolo28)
        Me.GroupBox27.Enabled = False
        Me.GroupBox27.Location = New System.Drawing.Point(396, 455)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox27.TabIndex = 149
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Tag = "28"
        '
        'CodiceArticoloPulsante28
        '
        Me.CodiceArticoloPulsante28.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante28.Name = "CodiceArticoloPulsante28"
        Me.CodiceArticoloPulsante28.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante28.TabIndex = 97
        Me.CodiceArticoloPulsante28.Tag = "28"
        Me.CodiceArticoloPulsante28.Visible = False
        '
        'Articolo28
        '
        Me.Articolo28.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo28.Location = New System.Drawing.Point(4, 11)
        Me.Articolo28.Name = "Articolo28"
        Me.Articolo28.Size = New System.Drawing.Size(70, 70)
        Me.Articolo28.TabIndex = 91
        Me.Articolo28.TabStop = False
        Me.Articolo28.Tag = "28"
        Me.Articolo28.Text = "-"
        Me.Articolo28.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo28
        '
        Me.ImmagineArticolo28.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo28.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo28.Image = CType(resources.GetObject("ImmagineArticolo28.Image"), System.Drawing.Image)
        Me.ImmagineArticolo28.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo28.Name = "ImmagineArticolo28"
        Me.ImmagineArticolo28.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo28.TabIndex = 93
        Me.ImmagineArticolo28.TabStop = False
        Me.ImmagineArticolo28.Tag = "28"
        '
        'PrezzoArticolo28
        '
        Me.PrezzoArticolo28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo28.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo28.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo28.Name = "PrezzoArticolo28"
        Me.PrezzoArticolo28.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo28.TabIndex = 92
        Me.PrezzoArticolo28.Tag = "28"
        Me.PrezzoArticolo28.Text = "0,00"
        Me.PrezzoArticolo28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.CodiceArticoloPulsante27)
        Me.GroupBox28.Controls.Add(Me.Articolo27)
        Me.GroupBox28.Controls.Add(Me.ImmagineArticolo27)
        Me.GroupBox28.Controls.Add(Me.PrezzoArticolo27)
        Me.GroupBox28.Enabled = False
        Me.GroupBox28.Location = New System.Drawing.Point(259, 455)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox28.TabIndex = 148
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Tag = "27"
        '
        'CodiceArticoloPulsante27
        '
        Me.CodiceArticoloPulsante27.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante27.Name = "CodiceArticoloPulsante27"
        Me.CodiceArticoloPulsante27.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante27.TabIndex = 97
        Me.CodiceArticoloPulsante27.Tag = "27"
        Me.CodiceArticoloPulsante27.Visible = False
        '
        'Articolo27
        '
        Me.Articolo27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo27.Location = New System.Drawing.Point(4, 11)
        Me.Articolo27.Name = "Articolo27"
        Me.Articolo27.Size = New System.Drawing.Size(70, 70)
        Me.Articolo27.TabIndex = 91
        Me.Articolo27.TabStop = False
        Me.Articolo27.Tag = "27"
        Me.Articolo27.Text = "-"
        Me.Articolo27.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo27
        '
        Me.ImmagineArticolo27.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo27.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo27.Image = CType(resources.GetObject("ImmagineArticolo27.Image"), System.Drawing.Image)
        Me.ImmagineArticolo27.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo27.Name = "ImmagineArticolo27"
        Me.ImmagineArticolo27.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo27.TabIndex = 93
        Me.ImmagineArticolo27.TabStop = False
        Me.ImmagineArticolo27.Tag = "27"
        '
        'PrezzoArticolo27
        '
        Me.PrezzoArticolo27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo27.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo27.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo27.Name = "PrezzoArticolo27"
        Me.PrezzoArticolo27.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo27.TabIndex = 92
        Me.PrezzoArticolo27.Tag = "27"
        Me.PrezzoArticolo27.Text = "0,00"
        Me.PrezzoArticolo27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.CodiceArticoloPulsante26)
        Me.GroupBox29.Controls.Add(Me.Articolo26)
        Me.GroupBox29.Controls.Add(Me.ImmagineArticolo26)
        Me.GroupBox29.Controls.Add(Me.PrezzoArticolo26)
        Me.GroupBox29.Enabled = False
        Me.GroupBox29.Location = New System.Drawing.Point(122, 455)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox29.TabIndex = 147
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Tag = "26"
        '
        'CodiceArticoloPulsante26
        '
        Me.CodiceArticoloPulsante26.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante26.Name = "CodiceArticoloPulsante26"
        Me.CodiceArticoloPulsante26.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante26.TabIndex = 97
        Me.CodiceArticoloPulsante26.Tag = "26"
        Me.CodiceArticoloPulsante26.Visible = False
        '
        'Articolo26
        '
        Me.Articolo26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo26.Location = New System.Drawing.Point(4, 11)
        Me.Articolo26.Name = "Articolo26"
        Me.Articolo26.Size = New System.Drawing.Size(70, 70)
        Me.Articolo26.TabIndex = 91
        Me.Articolo26.TabStop = False
        Me.Articolo26.Tag = "26"
        Me.Articolo26.Text = "-"
        Me.Articolo26.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo26
        '
        Me.ImmagineArticolo26.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo26.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo26.Image = CType(resources.GetObject("ImmagineArticolo26.Image"), System.Drawing.Image)
        Me.ImmagineArticolo26.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo26.Name = "ImmagineArticolo26"
        Me.ImmagineArticolo26.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo26.TabIndex = 93
        Me.ImmagineArticolo26.TabStop = False
        Me.ImmagineArticolo26.Tag = "26"
        '
        'PrezzoArticolo26
        '
        Me.PrezzoArticolo26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo26.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo26.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo26.Name = "PrezzoArticolo26"
        Me.PrezzoArticolo26.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo26.TabIndex = 92
        Me.PrezzoArticolo26.Tag = "26"
        Me.PrezzoArticolo26.Text = "0,00"
        Me.PrezzoArticolo26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.CodiceArticoloPulsante25)
        Me.GroupBox30.Controls.Add(Me.Articolo25)
        Me.GroupBox30.Controls.Add(Me.ImmagineArticolo25)
        Me.GroupBox30.Controls.Add(Me.PrezzoArticolo25)
        Me.GroupBox30.Enabled = False
        Me.GroupBox30.Location = New System.Drawing.Point(670, 365)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox30.TabIndex = 146
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Tag = "25"
        '
        'CodiceArticoloPulsante25
        '
        Me.CodiceArticoloPulsante25.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante25.Name = "CodiceArticoloPulsante25"
        Me.CodiceArticoloPulsante25.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante25.TabIndex = 97
        Me.CodiceArticoloPulsante25.Tag = "25"
        Me.CodiceArticoloPulsante25.Visible = False
        '
        'Articolo25
        '
        Me.Articolo25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo25.Location = New System.Drawing.Point(4, 11)
        Me.Articolo25.Name = "Articolo25"
        Me.Articolo25.Size = New System.Drawing.Size(70, 70)
        Me.Articolo25.TabIndex = 91
        Me.Articolo25.TabStop = False
        Me.Articolo25.Tag = "25"
        Me.Articolo25.Text = "-"
        Me.Articolo25.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo25
        '
        Me.ImmagineArticolo25.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo25.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo25.Image = CType(resources.GetObject("ImmagineArticolo25.Image"), System.Drawing.Image)
        Me.ImmagineArticolo25.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo25.Name = "ImmagineArticolo25"
        Me.ImmagineArticolo25.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo25.TabIndex = 93
        Me.ImmagineArticolo25.TabStop = False
        Me.ImmagineArticolo25.Tag = "25"
        '
        'PrezzoArticolo25
        '
        Me.PrezzoArticolo25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo25.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo25.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo25.Name = "PrezzoArticolo25"
        Me.PrezzoArticolo25.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo25.TabIndex = 92
        Me.PrezzoArticolo25.Tag = "25"
        Me.PrezzoArticolo25.Text = "0,00"
        Me.PrezzoArticolo25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CodiceArticoloPulsante29)
        Me.GroupBox1.Controls.Add(Me.Articolo29)
        Me.GroupBox1.Controls.Add(Me.ImmagineArticolo29)
        Me.GroupBox1.Controls.Add(Me.PrezzoArticolo29)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(533, 455)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox1.TabIndex = 167
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "29"
        '
        'CodiceArticoloPulsante29
        '
        Me.CodiceArticoloPulsante29.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante29.Name = "CodiceArticoloPulsante29"
        Me.CodiceArticoloPulsante29.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante29.TabIndex = 97
        Me.CodiceArticoloPulsante29.Tag = "29"
        Me.CodiceArticoloPulsante29.Visible = False
        '
        'Articolo29
        '
        Me.Articolo29.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo29.Location = New System.Drawing.Point(4, 11)
        Me.Articolo29.Name = "Articolo29"
        Me.Articolo29.Size = New System.Drawing.Size(70, 70)
        Me.Articolo29.TabIndex = 91
        Me.Articolo29.TabStop = False
        Me.Articolo29.Tag = "29"
        Me.Articolo29.Text = "-"
        Me.Articolo29.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo29
        '
        Me.ImmagineArticolo29.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo29.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo29.Image = CType(resources.GetObject("ImmagineArticolo29.Image"), System.Drawing.Image)
        Me.ImmagineArticolo29.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo29.Name = "ImmagineArticolo29"
        Me.ImmagineArticolo29.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo29.TabIndex = 93
        Me.ImmagineArticolo29.TabStop = False
        Me.ImmagineArticolo29.Tag = "29"
        '
        'PrezzoArticolo29
        '
        Me.PrezzoArticolo29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo29.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo29.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo29.Name = "PrezzoArticolo29"
        Me.PrezzoArticolo29.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo29.TabIndex = 92
        Me.PrezzoArticolo29.Tag = "29"
        Me.PrezzoArticolo29.Text = "0,00"
        Me.PrezzoArticolo29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CodiceArticoloPulsante30)
        Me.GroupBox2.Controls.Add(Me.Articolo30)
        Me.GroupBox2.Controls.Add(Me.ImmagineArticolo30)
        Me.GroupBox2.Controls.Add(Me.PrezzoArticolo30)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(670, 455)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox2.TabIndex = 168
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "30"
        '
        'CodiceArticoloPulsante30
        '
        Me.CodiceArticoloPulsante30.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante30.Name = "CodiceArticoloPulsante30"
        Me.CodiceArticoloPulsante30.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante30.TabIndex = 97
        Me.CodiceArticoloPulsante30.Tag = "30"
        Me.CodiceArticoloPulsante30.Visible = False
        '
        'Articolo30
        '
        Me.Articolo30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo30.Location = New System.Drawing.Point(4, 11)
        Me.Articolo30.Name = "Articolo30"
        Me.Articolo30.Size = New System.Drawing.Size(70, 70)
        Me.Articolo30.TabIndex = 91
        Me.Articolo30.TabStop = False
        Me.Articolo30.Tag = "30"
        Me.Articolo30.Text = "-"
        Me.Articolo30.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo30
        '
        Me.ImmagineArticolo30.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo30.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo30.Image = CType(resources.GetObject("ImmagineArticolo30.Image"), System.Drawing.Image)
        Me.ImmagineArticolo30.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo30.Name = "ImmagineArticolo30"
        Me.ImmagineArticolo30.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo30.TabIndex = 93
        Me.ImmagineArticolo30.TabStop = False
        Me.ImmagineArticolo30.Tag = "30"
        '
        'PrezzoArticolo30
        '
        Me.PrezzoArticolo30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo30.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo30.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo30.Name = "PrezzoArticolo30"
        Me.PrezzoArticolo30.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo30.TabIndex = 92
        Me.PrezzoArticolo30.Tag = "30"
        Me.PrezzoArticolo30.Text = "0,00"
        Me.PrezzoArticolo30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.CodiceArticoloPulsante33)
        Me.GroupBox31.Controls.Add(Me.Articolo33)
        Me.GroupBox31.Controls.Add(Me.ImmagineArticolo33)
        Me.GroupBox31.Controls.Add(Me.PrezzoArticolo33)
        Me.GroupBox31.Enabled = False
        Me.GroupBox31.Location = New System.Drawing.Point(396, 543)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox31.TabIndex = 171
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Tag = "33"
        '
        'CodiceArticoloPulsante33
        '
        Me.CodiceArticoloPulsante33.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante33.Name = "CodiceArticoloPulsante33"
        Me.CodiceArticoloPulsante33.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante33.TabIndex = 97
        Me.CodiceArticoloPulsante33.Tag = "33"
        Me.CodiceArticoloPulsante33.Visible = False
        '
        'Articolo33
        '
        Me.Articolo33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo33.Location = New System.Drawing.Point(4, 11)
        Me.Articolo33.Name = "Articolo33"
        Me.Articolo33.Size = New System.Drawing.Size(70, 70)
        Me.Articolo33.TabIndex = 91
        Me.Articolo33.TabStop = False
        Me.Articolo33.Tag = "33"
        Me.Articolo33.Text = "-"
        Me.Articolo33.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo33
        '
        Me.ImmagineArticolo33.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo33.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo33.Image = CType(resources.GetObject("ImmagineArticolo33.Image"), System.Drawing.Image)
        Me.ImmagineArticolo33.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo33.Name = "ImmagineArticolo33"
        Me.ImmagineArticolo33.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo33.TabIndex = 93
        Me.ImmagineArticolo33.TabStop = False
        Me.ImmagineArticolo33.Tag = "33"
        '
        'PrezzoArticolo33
        '
        Me.PrezzoArticolo33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo33.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo33.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo33.Name = "PrezzoArticolo33"
        Me.PrezzoArticolo33.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo33.TabIndex = 92
        Me.PrezzoArticolo33.Tag = "33"
        Me.PrezzoArticolo33.Text = "0,00"
        Me.PrezzoArticolo33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.CodiceArticoloPulsante32)
        Me.GroupBox32.Controls.Add(Me.Articolo32)
        Me.GroupBox32.Controls.Add(Me.ImmagineArticolo32)
        Me.GroupBox32.Controls.Add(Me.PrezzoArticolo32)
        Me.GroupBox32.Enabled = False
        Me.GroupBox32.Location = New System.Drawing.Point(259, 543)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox32.TabIndex = 170
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Tag = "32"
        '
        'CodiceArticoloPulsante32
        '
        Me.CodiceArticoloPulsante32.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante32.Name = "CodiceArticoloPulsante32"
        Me.CodiceArticoloPulsante32.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante32.TabIndex = 97
        Me.CodiceArticoloPulsante32.Tag = "32"
        Me.CodiceArticoloPulsante32.Visible = False
        '
        'Articolo32
        '
        Me.Articolo32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo32.Location = New System.Drawing.Point(4, 11)
        Me.Articolo32.Name = "Articolo32"
        Me.Articolo32.Size = New System.Drawing.Size(70, 70)
        Me.Articolo32.TabIndex = 91
        Me.Articolo32.TabStop = False
        Me.Articolo32.Tag = "32"
        Me.Articolo32.Text = "-"
        Me.Articolo32.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo32
        '
        Me.ImmagineArticolo32.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo32.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo32.Image = CType(resources.GetObject("ImmagineArticolo32.Image"), System.Drawing.Image)
        Me.ImmagineArticolo32.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo32.Name = "ImmagineArticolo32"
        Me.ImmagineArticolo32.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo32.TabIndex = 93
        Me.ImmagineArticolo32.TabStop = False
        Me.ImmagineArticolo32.Tag = "32"
        '
        'PrezzoArticolo32
        '
        Me.PrezzoArticolo32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo32.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo32.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo32.Name = "PrezzoArticolo32"
        Me.PrezzoArticolo32.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo32.TabIndex = 92
        Me.PrezzoArticolo32.Tag = "32"
        Me.PrezzoArticolo32.Text = "0,00"
        Me.PrezzoArticolo32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.CodiceArticoloPulsante31)
        Me.GroupBox33.Controls.Add(Me.Articolo31)
        Me.GroupBox33.Controls.Add(Me.ImmagineArticolo31)
        Me.GroupBox33.Controls.Add(Me.PrezzoArticolo31)
        Me.GroupBox33.Enabled = False
        Me.GroupBox33.Location = New System.Drawing.Point(122, 543)
        Me.GroupBox33.Name = "GroupBox33"
        Me.GroupBox33.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox33.TabIndex = 169
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Tag = "31"
        '
        'CodiceArticoloPulsante31
        '
        Me.CodiceArticoloPulsante31.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante31.Name = "CodiceArticoloPulsante31"
        Me.CodiceArticoloPulsante31.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante31.TabIndex = 97
        Me.CodiceArticoloPulsante31.Tag = "31"
        Me.CodiceArticoloPulsante31.Visible = False
        '
        'Articolo31
        '
        Me.Articolo31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo31.Location = New System.Drawing.Point(4, 11)
        Me.Articolo31.Name = "Articolo31"
        Me.Articolo31.Size = New System.Drawing.Size(70, 70)
        Me.Articolo31.TabIndex = 91
        Me.Articolo31.TabStop = False
        Me.Articolo31.Tag = "31"
        Me.Articolo31.Text = "-"
        Me.Articolo31.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo31
        '
        Me.ImmagineArticolo31.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo31.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo31.Image = CType(resources.GetObject("ImmagineArticolo31.Image"), System.Drawing.Image)
        Me.ImmagineArticolo31.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo31.Name = "ImmagineArticolo31"
        Me.ImmagineArticolo31.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo31.TabIndex = 93
        Me.ImmagineArticolo31.TabStop = False
        Me.ImmagineArticolo31.Tag = "31"
        '
        'PrezzoArticolo31
        '
        Me.PrezzoArticolo31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo31.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo31.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo31.Name = "PrezzoArticolo31"
        Me.PrezzoArticolo31.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo31.TabIndex = 92
        Me.PrezzoArticolo31.Tag = "31"
        Me.PrezzoArticolo31.Text = "0,00"
        Me.PrezzoArticolo31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.CodiceArticoloPulsante34)
        Me.GroupBox34.Controls.Add(Me.Articolo34)
        Me.GroupBox34.Controls.Add(Me.ImmagineArticolo34)
        Me.GroupBox34.Controls.Add(Me.PrezzoArticolo34)
        Me.GroupBox34.Enabled = False
        Me.GroupBox34.Location = New System.Drawing.Point(533, 543)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox34.TabIndex = 172
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Tag = "34"
        '
        'CodiceArticoloPulsante34
        '
        Me.CodiceArticoloPulsante34.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante34.Name = "CodiceArticoloPulsante34"
        Me.CodiceArticoloPulsante34.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante34.TabIndex = 97
        Me.CodiceArticoloPulsante34.Tag = "34"
        Me.CodiceArticoloPulsante34.Visible = False
        '
        'Articolo34
        '
        Me.Articolo34.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo34.Location = New System.Drawing.Point(4, 11)
        Me.Articolo34.Name = "Articolo34"
        Me.Articolo34.Size = New System.Drawing.Size(70, 70)
        Me.Articolo34.TabIndex = 91
        Me.Articolo34.TabStop = False
        Me.Articolo34.Tag = "34"
        Me.Articolo34.Text = "-"
        Me.Articolo34.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo34
        '
        Me.ImmagineArticolo34.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo34.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo34.Image = CType(resources.GetObject("ImmagineArticolo34.Image"), System.Drawing.Image)
        Me.ImmagineArticolo34.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo34.Name = "ImmagineArticolo34"
        Me.ImmagineArticolo34.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo34.TabIndex = 93
        Me.ImmagineArticolo34.TabStop = False
        Me.ImmagineArticolo34.Tag = "34"
        '
        'PrezzoArticolo34
        '
        Me.PrezzoArticolo34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo34.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo34.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo34.Name = "PrezzoArticolo34"
        Me.PrezzoArticolo34.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo34.TabIndex = 92
        Me.PrezzoArticolo34.Tag = "34"
        Me.PrezzoArticolo34.Text = "0,00"
        Me.PrezzoArticolo34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.CodiceArticoloPulsante35)
        Me.GroupBox35.Controls.Add(Me.Articolo35)
        Me.GroupBox35.Controls.Add(Me.ImmagineArticolo35)
        Me.GroupBox35.Controls.Add(Me.PrezzoArticolo35)
        Me.GroupBox35.Enabled = False
        Me.GroupBox35.Location = New System.Drawing.Point(670, 543)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox35.TabIndex = 173
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Tag = "35"
        '
        'CodiceArticoloPulsante35
        '
        Me.CodiceArticoloPulsante35.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante35.Name = "CodiceArticoloPulsante35"
        Me.CodiceArticoloPulsante35.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante35.TabIndex = 97
        Me.CodiceArticoloPulsante35.Tag = "35"
        Me.CodiceArticoloPulsante35.Visible = False
        '
        'Articolo35
        '
        Me.Articolo35.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo35.Location = New System.Drawing.Point(4, 11)
        Me.Articolo35.Name = "Articolo35"
        Me.Articolo35.Size = New System.Drawing.Size(70, 70)
        Me.Articolo35.TabIndex = 91
        Me.Articolo35.TabStop = False
        Me.Articolo35.Tag = "35"
        Me.Articolo35.Text = "-"
        Me.Articolo35.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo35
        '
        Me.ImmagineArticolo35.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo35.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo35.Image = CType(resources.GetObject("ImmagineArticolo35.Image"), System.Drawing.Image)
        Me.ImmagineArticolo35.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo35.Name = "ImmagineArticolo35"
        Me.ImmagineArticolo35.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo35.TabIndex = 93
        Me.ImmagineArticolo35.TabStop = False
        Me.ImmagineArticolo35.Tag = "35"
        '
        'PrezzoArticolo35
        '
        Me.PrezzoArticolo35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo35.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo35.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo35.Name = "PrezzoArticolo35"
        Me.PrezzoArticolo35.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo35.TabIndex = 92
        Me.PrezzoArticolo35.Tag = "35"
        Me.PrezzoArticolo35.Text = "0,00"
        Me.PrezzoArticolo35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cliente
        '
        Me.Cliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cliente.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cliente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Cliente.Location = New System.Drawing.Point(28, 14)
        Me.Cliente.Name = "Cliente"
        Me.Cliente.Size = New System.Drawing.Size(336, 18)
        Me.Cliente.TabIndex = 176
        Me.Cliente.Text = "CLIENTE GENERICO"
        '
        'SelezionaCliente
        '
        Me.SelezionaCliente.BackColor = System.Drawing.Color.Transparent
        Me.SelezionaCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaCliente.Image = CType(resources.GetObject("SelezionaCliente.Image"), System.Drawing.Image)
        Me.SelezionaCliente.Location = New System.Drawing.Point(4, 9)
        Me.SelezionaCliente.Name = "SelezionaCliente"
        Me.SelezionaCliente.Size = New System.Drawing.Size(25, 25)
        Me.SelezionaCliente.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SelezionaCliente.TabIndex = 178
        Me.SelezionaCliente.TabStop = False
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.Label5)
        Me.GroupBox36.Controls.Add(Me.Label4)
        Me.GroupBox36.Controls.Add(Me.SoloDocumento)
        Me.GroupBox36.Controls.Add(Me.SoloScontrino)
        Me.GroupBox36.Controls.Add(Me.ScontrinoPiuDocumento)
        Me.GroupBox36.Location = New System.Drawing.Point(79, 215)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(284, 34)
        Me.GroupBox36.TabIndex = 180
        Me.GroupBox36.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(204, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 16)
        Me.Label5.TabIndex = 190
        Me.Label5.Text = "/"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(116, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 16)
        Me.Label4.TabIndex = 189
        Me.Label4.Text = "/"
        '
        'SoloDocumento
        '
        Me.SoloDocumento.AutoSize = True
        Me.SoloDocumento.Checked = True
        Me.SoloDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloDocumento.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SoloDocumento.Location = New System.Drawing.Point(225, 10)
        Me.SoloDocumento.Name = "SoloDocumento"
        Me.SoloDocumento.Size = New System.Drawing.Size(53, 20)
        Me.SoloDocumento.TabIndex = 187
        Me.SoloDocumento.TabStop = True
        Me.SoloDocumento.Text = "Doc."
        Me.SoloDocumento.UseVisualStyleBackColor = True
        '
        'SoloScontrino
        '
        Me.SoloScontrino.AutoSize = True
        Me.SoloScontrino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloScontrino.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloScontrino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SoloScontrino.Location = New System.Drawing.Point(136, 10)
        Me.SoloScontrino.Name = "SoloScontrino"
        Me.SoloScontrino.Size = New System.Drawing.Size(67, 20)
        Me.SoloScontrino.TabIndex = 0
        Me.SoloScontrino.Text = "Scontr."
        Me.SoloScontrino.UseVisualStyleBackColor = True
        '
        'ScontrinoPiuDocumento
        '
        Me.ScontrinoPiuDocumento.AutoSize = True
        Me.ScontrinoPiuDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ScontrinoPiuDocumento.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScontrinoPiuDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ScontrinoPiuDocumento.Location = New System.Drawing.Point(6, 10)
        Me.ScontrinoPiuDocumento.Name = "ScontrinoPiuDocumento"
        Me.ScontrinoPiuDocumento.Size = New System.Drawing.Size(110, 20)
        Me.ScontrinoPiuDocumento.TabIndex = 1
        Me.ScontrinoPiuDocumento.Text = "Scontr. + Doc."
        Me.ScontrinoPiuDocumento.UseVisualStyleBackColor = True
        '
        'LabelDocumento
        '
        Me.LabelDocumento.AutoSize = True
        Me.LabelDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelDocumento.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDocumento.ForeColor = System.Drawing.Color.Maroon
        Me.LabelDocumento.Location = New System.Drawing.Point(38, 12)
        Me.LabelDocumento.Name = "LabelDocumento"
        Me.LabelDocumento.Size = New System.Drawing.Size(20, 16)
        Me.LabelDocumento.TabIndex = 186
        Me.LabelDocumento.Text = "..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
    End Sub

End Class
