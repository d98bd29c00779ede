Partial Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configurazioni))
        Me.PredefinitoAcquistoIvato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoAcquistoIvato.TabIndex = 59
        Me.PredefinitoAcquistoIvato.Text = "Prezzo Ivato"
        Me.PredefinitoAcquistoIvato.UseVisualStyleBackColor = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel7.Controls.Add(Me.Label52)
        Me.Panel7.Controls.Add(Me.ImmagineImponibileVendita1)
        Me.Panel7.Controls.Add(Me.ImmagineIvatoVendita1)
        Me.Panel7.Controls.Add(Me.PredefinitoVendita1)
        Me.Panel7.Controls.Add(Me.PredefinitoVendita1Ivato)
        Me.Panel7.Location = New System.Drawing.Point(132, 41)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(307, 21)
        Me.Panel7.TabIndex = 77
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(145, 2)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(10, 15)
        Me.Label52.TabIndex = 63
        Me.Label52.Text = "/"
        '
        'ImmagineImponibileVendita1
        '
        Me.ImmagineImponibileVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita1.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita1.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita1.Image = CType(resources.GetObject("ImmagineImponibileVendita1.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita1.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita1.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita1.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileVendita1.Name = "ImmagineImponibileVendita1"
        Me.ImmagineImponibileVendita1.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita1.TabIndex = 60
        Me.ImmagineImponibileVendita1.TabStop = False
        '
        'ImmagineIvatoVendita1
        '
        Me.ImmagineIvatoVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita1.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita1.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita1.Image = CType(resources.GetObject("ImmagineIvatoVendita1.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita1.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita1.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita1.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoVendita1.Name = "ImmagineIvatoVendita1"
        Me.ImmagineIvatoVendita1.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita1.TabIndex = 61
        Me.ImmagineIvatoVendita1.TabStop = False
        '
        'PredefinitoVendita1
        '
        Me.PredefinitoVendita1.AutoSize = True
        Me.PredefinitoVendita1.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita1.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoVendita1.Name = "PredefinitoVendita1"
        Me.PredefinitoVendita1.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoVendita1.TabIndex = 58
        Me.PredefinitoVendita1.Text = "Imponibile"
        Me.PredefinitoVendita1.UseVisualStyleBackColor = False
        '
        'PredefinitoVendita1Ivato
        '
        Me.PredefinitoVendita1Ivato.AutoSize = True
        Me.PredefinitoVendita1Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita1Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita1Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita1Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita1Ivato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoVendita1Ivato.Name = "PredefinitoVendita1Ivato"
        Me.PredefinitoVendita1Ivato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoVendita1Ivato.TabIndex = 59
        Me.PredefinitoVendita1Ivato.Text = "Prezzo Ivato"
        Me.PredefinitoVendita1Ivato.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel8.Controls.Add(Me.Label53)
        Me.Panel8.Controls.Add(Me.ImmagineImponibileVendita2)
        Me.Panel8.Controls.Add(Me.ImmagineIvatoVendita2)
        Me.Panel8.Controls.Add(Me.PredefinitoVendita2)
        Me.Panel8.Controls.Add(Me.PredefinitoVendita2Ivato)
        Me.Panel8.Location = New System.Drawing.Point(132, 66)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(307, 21)
        Me.Panel8.TabIndex = 78
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(145, 2)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(10, 15)
        Me.Label53.TabIndex = 63
        Me.Label53.Text = "/"
        '
        'ImmagineImponibileVendita2
        '
        Me.ImmagineImponibileVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita2.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita2.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita2.Image = CType(resources.GetObject("ImmagineImponibileVendita2.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita2.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita2.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita2.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileVendita2.Name = "ImmagineImponibileVendita2"
        Me.ImmagineImponibileVendita2.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita2.TabIndex = 60
        Me.ImmagineImponibileVendita2.TabStop = False
        '
        'ImmagineIvatoVendita2
        '
        Me.ImmagineIvatoVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita2.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita2.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita2.Image = CType(resources.GetObject("ImmagineIvatoVendita2.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita2.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita2.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita2.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoVendita2.Name = "ImmagineIvatoVendita2"
        Me.ImmagineIvatoVendita2.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita2.TabIndex = 61
        Me.ImmagineIvatoVendita2.TabStop = False
        '
        'PredefinitoVendita2
        '
        Me.PredefinitoVendita2.AutoSize = True
        Me.PredefinitoVendita2.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita2.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoVendita2.Name = "PredefinitoVendita2"
        Me.PredefinitoVendita2.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoVendita2.TabIndex = 58
        Me.PredefinitoVendita2.Text = "Imponibile"
        Me.PredefinitoVendita2.UseVisualStyleBackColor = False
        '
        'PredefinitoVendita2Ivato
        '
        Me.PredefinitoVendita2Ivato.AutoSize = True
        Me.PredefinitoVendita2Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita2Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita2Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita2Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita2Ivato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoVendita2Ivato.Name = "PredefinitoVendita2Ivato"
        Me.PredefinitoVendita2Ivato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoVendita2Ivato.TabIndex = 59
        Me.PredefinitoVendita2Ivato.Text = "Prezzo Ivato"
        Me.PredefinitoVendita2Ivato.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel9.Controls.Add(Me.Label54)
        Me.Panel9.Controls.Add(Me.ImmagineImponibileVendita3)
        Me.Panel9.Controls.Add(Me.ImmagineIvatoVendita3)
        Me.Panel9.Controls.Add(Me.PredefinitoVendita3)
        Me.Panel9.Controls.Add(Me.PredefinitoVendita3Ivato)
        Me.Panel9.Location = New System.Drawing.Point(132, 91)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(307, 21)
        Me.Panel9.TabIndex = 79
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(145, 2)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(10, 15)
        Me.Label54.TabIndex = 63
        Me.Label54.Text = "/"
        '
        'ImmagineImponibileVendita3
        '
        Me.ImmagineImponibileVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita3.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita3.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita3.Image = CType(resources.GetObject("ImmagineImponibileVendita3.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita3.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita3.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita3.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileVendita3.Name = "ImmagineImponibileVendita3"
        Me.ImmagineImponibileVendita3.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita3.TabIndex = 60
        Me.ImmagineImponibileVendita3.TabStop = False
        '
        'ImmagineIvatoVendita3
        '
        Me.ImmagineIvatoVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita3.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita3.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita3.Image = CType(resources.GetObject("ImmagineIvatoVendita3.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita3.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita3.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita3.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoVendita3.Name = "ImmagineIvatoVendita3"
        Me.ImmagineIvatoVendita3.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita3.TabIndex = 61
        Me.ImmagineIvatoVendita3.TabStop = False
        '
        'PredefinitoVendita3
        '
        Me.PredefinitoVendita3.AutoSize = True
        Me.PredefinitoVendita3.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita3.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoVendita3.Name = "PredefinitoVendita3"
        Me.PredefinitoVendita3.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoVendita3.TabIndex = 58
        Me.PredefinitoVendita3.Text = "Imponibile"
        Me.PredefinitoVendita3.UseVisualStyleBackColor = False
        '
        'PredefinitoVendita3Ivato
        '
        Me.PredefinitoVendita3Ivato.AutoSize = True
        Me.PredefinitoVendita3Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita3Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita3Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita3Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita3Ivato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoVendita3Ivato.Name = "PredefinitoVendita3Ivato"
        Me.PredefinitoVendita3Ivato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoVendita3Ivato.TabIndex = 59
        Me.PredefinitoVendita3Ivato.Text = "Prezzo Ivato"
        Me.PredefinitoVendita3Ivato.UseVisualStyleBackColor = False
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel10.Controls.Add(Me.Label55)
        Me.Panel10.Controls.Add(Me.ImmagineImponibileVendita4)
        Me.Panel10.Controls.Add(Me.ImmagineIvatoVendita4)
        Me.Panel10.Controls.Add(Me.PredefinitoVendita4)
        Me.Panel10.Controls.Add(Me.PredefinitoVendita4Ivato)
        Me.Panel10.Location = New System.Drawing.Point(132, 116)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(307, 21)
        Me.Panel10.TabIndex = 80
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(145, 2)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(10, 15)
        Me.Label55.TabIndex = 63
        Me.Label55.Text = "/"
        '
        'ImmagineImponibileVendita4
        '
        Me.ImmagineImponibileVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita4.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita4.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita4.Image = CType(resources.GetObject("ImmagineImponibileVendita4.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita4.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita4.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita4.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileVendita4.Name = "ImmagineImponibileVendita4"
        Me.ImmagineImponibileVendita4.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita4.TabIndex = 60
        Me.ImmagineImponibileVendita4.TabStop = False
        '
        'ImmagineIvatoVendita4
        '
        Me.ImmagineIvatoVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita4.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita4.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita4.Image = CType(resources.GetObject("ImmagineIvatoVendita4.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita4.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita4.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita4.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoVendita4.Name = "ImmagineIvatoVendita4"
        Me.ImmagineIvatoVendita4.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita4.TabIndex = 61
        Me.ImmagineIvatoVendita4.TabStop = False
        '
        'PredefinitoVendita4
        '
        Me.PredefinitoVendita4.AutoSize = True
        Me.PredefinitoVendita4.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita4.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoVendita4.Name = "PredefinitoVendita4"
        Me.PredefinitoVendita4.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoVendita4.TabIndex = 58
        Me.PredefinitoVendita4.Text = "Imponibile"
        Me.PredefinitoVendita4.UseVisualStyleBackColor = False
        '
        'PredefinitoVendita4Ivato
        '
        Me.PredefinitoVendita4Ivato.AutoSize = True
        Me.PredefinitoVendita4Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita4Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita4Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita4Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita4Ivato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoVendita4Ivato.Name = "PredefinitoVendita4Ivato"
        Me.PredefinitoVendita4Ivato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoVendita4Ivato.TabIndex = 59
        Me.PredefinitoVendita4Ivato.Text = "Prezzo Ivato"
        Me.PredefinitoVendita4Ivato.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel11.Controls.Add(Me.Label56)
        Me.Panel11.Controls.Add(Me.ImmagineImponibileVendita5)
        Me.Panel11.Controls.Add(Me.ImmagineIvatoVendita5)
        Me.Panel11.Controls.Add(Me.PredefinitoVendita5)
        Me.Panel11.Controls.Add(Me.PredefinitoVendita5Ivato)
        Me.Panel11.Location = New System.Drawing.Point(132, 141)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(307, 21)
        Me.Panel11.TabIndex = 81
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(145, 2)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(10, 15)
        Me.Label56.TabIndex = 63
        Me.Label56.Text = "/"
        '
        'ImmagineImponibileVendita5
        '
        Me.ImmagineImponibileVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita5.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita5.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita5.Image = CType(resources.GetObject("ImmagineImponibileVendita5.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita5.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita5.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita5.Location = New System.Drawing.Point(90, 2)
        Me.ImmagineImponibileVendita5.Name = "ImmagineImponibileVendita5"
        Me.ImmagineImponibileVendita5.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita5.TabIndex = 60
        Me.ImmagineImponibileVendita5.TabStop = False
        '
        'ImmagineIvatoVendita5
        '
        Me.ImmagineIvatoVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita5.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita5.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita5.Image = CType(resources.GetObject("ImmagineIvatoVendita5.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita5.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita5.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita5.Location = New System.Drawing.Point(277, 2)
        Me.ImmagineIvatoVendita5.Name = "ImmagineIvatoVendita5"
        Me.ImmagineIvatoVendita5.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita5.TabIndex = 61
        Me.ImmagineIvatoVendita5.TabStop = False
        '
        'PredefinitoVendita5
        '
        Me.PredefinitoVendita5.AutoSize = True
        Me.PredefinitoVendita5.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita5.Location = New System.Drawing.Point(6, 1)
        Me.PredefinitoVendita5.Name = "PredefinitoVendita5"
        Me.PredefinitoVendita5.Size = New System.Drawing.Size(83, 19)
        Me.PredefinitoVendita5.TabIndex = 58
        Me.PredefinitoVendita5.Text = "Imponibile"
        Me.PredefinitoVendita5.UseVisualStyleBackColor = False
        '
        'PredefinitoVendita5Ivato
        '
        Me.PredefinitoVendita5Ivato.AutoSize = True
        Me.PredefinitoVendita5Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita5Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita5Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita5Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita5Ivato.Location = New System.Drawing.Point(187, 1)
        Me.PredefinitoVendita5Ivato.Name = "PredefinitoVendita5Ivato"
        Me.PredefinitoVendita5Ivato.Size = New System.Drawing.Size(89, 19)
        Me.PredefinitoVendita5Ivato.TabIndex = 59
        Me.PredefinitoVendita5Ivato.Text = "Prezzo Ivato"
        Me.PredefinitoVendita5Ivato.UseVisualStyleBackColor = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(69, 141)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(62, 15)
        Me.Label50.TabIndex = 27
        Me.Label50.Text = "Vendita 5:"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label49.Location = New System.Drawing.Point(69, 117)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(62, 15)
        Me.Label49.TabIndex = 24
        Me.Label49.Text = "Vendita 4:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(69, 93)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(62, 15)
        Me.Label48.TabIndex = 21
        Me.Label48.Text = "Vendita 3:"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label47.Location = New System.Drawing.Point(69, 69)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(62, 15)
        Me.Label47.TabIndex = 18
        Me.Label47.Text = "Vendita 2:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(69, 44)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(62, 15)
        Me.Label46.TabIndex = 15
        Me.Label46.Text = "Vendita 1:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(6, 18)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(125, 15)
        Me.Label45.TabIndex = 12
        Me.Label45.Text = "Predefinito Acquisto:"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.Label77)
        Me.GroupBox26.Controls.Add(Me.Label76)
        Me.GroupBox26.Controls.Add(Me.NomeCodiceIdentificativoArticoloIMEI)
        Me.GroupBox26.Controls.Add(Me.NomeCodiceIdentificativoArticoloMatricola)
        Me.GroupBox26.Controls.Add(Me.NomeCodiceIdentificativoArticoloSeriale)
        Me.GroupBox26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox26.Location = New System.Drawing.Point(454, -1)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(510, 48)
        Me.GroupBox26.TabIndex = 13
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Codice identificativo articolo nei documenti:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(328, 22)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(10, 15)
        Me.Label77.TabIndex = 17
        Me.Label77.Text = "/"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(120, 22)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(10, 15)
        Me.Label76.TabIndex = 16
        Me.Label76.Text = "/"
        '
        'NomeCodiceIdentificativoArticoloIMEI
        '
        Me.NomeCodiceIdentificativoArticoloIMEI.AutoSize = True
        Me.NomeCodiceIdentificativoArticoloIMEI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NomeCodiceIdentificativoArticoloIMEI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeCodiceIdentificativoArticoloIMEI.ForeColor = System.Drawing.Color.Black
        Me.NomeCodiceIdentificativoArticoloIMEI.Location = New System.Drawing.Point(415, 20)
        Me.NomeCodiceIdentificativoArticoloIMEI.Name = "NomeCodiceIdentificativoArticoloIMEI"
        Me.NomeCodiceIdentificativoArticoloIMEI.Size = New System.Drawing.Size(48, 19)
        Me.NomeCodiceIdentificativoArticoloIMEI.TabIndex = 2
        Me.NomeCodiceIdentificativoArticoloIMEI.Text = "IMEI"
        Me.NomeCodiceIdentificativoArticoloIMEI.UseVisualStyleBackColor = True
        '
        'NomeCodiceIdentificativoArticoloMatricola
        '
        Me.NomeCodiceIdentificativoArticoloMatricola.AutoSize = True
        Me.NomeCodiceIdentificativoArticoloMatricola.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NomeCodiceIdentificativoArticoloMatricola.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeCodiceIdentificativoArticoloMatricola.ForeColor = System.Drawing.Color.Black
        Me.NomeCodiceIdentificativoArticoloMatricola.Location = New System.Drawing.Point(196, 20)
        Me.NomeCodiceIdentificativoArticoloMatricola.Name = "NomeCodiceIdentificativoArticoloMatricola"
        Me.NomeCodiceIdentificativoArticoloMatricola.Size = New System.Drawing.Size(78, 19)
        Me.NomeCodiceIdentificativoArticoloMatricola.TabIndex = 1
        Me.NomeCodiceIdentificativoArticoloMatricola.Text = "Matricola"
        Me.NomeCodiceIdentificativoArticoloMatricola.UseVisualStyleBackColor = True
        '
        'NomeCodiceIdentificativoArticoloSeriale
        '
        Me.NomeCodiceIdentificativoArticoloSeriale.AutoSize = True
        Me.NomeCodiceIdentificativoArticoloSeriale.Checked = True
        Me.NomeCodiceIdentificativoArticoloSeriale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NomeCodiceIdentificativoArticoloSeriale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeCodiceIdentificativoArticoloSeriale.ForeColor = System.Drawing.Color.Black
        Me.NomeCodiceIdentificativoArticoloSeriale.Location = New System.Drawing.Point(18, 20)
        Me.NomeCodiceIdentificativoArticoloSeriale.Name = "NomeCodiceIdentificativoArticoloSeriale"
        Me.NomeCodiceIdentificativoArticoloSeriale.Size = New System.Drawing.Size(65, 19)
        Me.NomeCodiceIdentificativoArticoloSeriale.TabIndex = 0
        Me.NomeCodiceIdentificativoArticoloSeriale.TabStop = True
        Me.NomeCodiceIdentificativoArticoloSeriale.Text = "Seriale"
        Me.NomeCodiceIdentificativoArticoloSeriale.UseVisualStyleBackColor = True
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.AggiornaAutomaticamentePrezziArticoliComposti)
        Me.GroupBox40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox40.Location = New System.Drawing.Point(3, 168)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(445, 40)
        Me.GroupBox40.TabIndex = 15
        Me.GroupBox40.TabStop = False
        '
        'AggiornaAutomaticamentePrezziArticoliComposti
        '
        Me.AggiornaAutomaticamentePrezziArticoliComposti.AutoSize = True
        Me.AggiornaAutomaticamentePrezziArticoliComposti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaAutomaticamentePrezziArticoliComposti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AggiornaAutomaticamentePrezziArticoliComposti.Location = New System.Drawing.Point(9, 14)
        Me.AggiornaAutomaticamentePrezziArticoliComposti.Name = "AggiornaAutomaticamentePrezziArticoliComposti"
        Me.AggiornaAutomaticamentePrezziArticoliComposti.Size = New System.Drawing.Size(315, 19)
        Me.AggiornaAutomaticamentePrezziArticoliComposti.TabIndex = 1
        Me.AggiornaAutomaticamentePrezziArticoliComposti.Text = "Aggiorna automaticamente prezzi articoli composti"
        Me.AggiornaAutomaticamentePrezziArticoliComposti.UseVisualStyleBackColor = True
        '
        'GroupBoxImpegnato
        '
        Me.GroupBoxImpegnato.Controls.Add(Me.Label109)
        Me.GroupBoxImpegnato.Controls.Add(Me.AbilitaGestioneImpegnato)
        Me.GroupBoxImpegnato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxImpegnato.Location = New System.Drawing.Point(3, 205)
        Me.GroupBoxImpegnato.Name = "GroupBoxImpegnato"
        Me.GroupBoxImpegnato.Size = New System.Drawing.Size(445, 52)
        Me.GroupBoxImpegnato.TabIndex = 16
        Me.GroupBoxImpegnato.TabStop = False
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label109.Location = New System.Drawing.Point(24, 30)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(340, 15)
        Me.Label109.TabIndex = 63
        Me.Label109.Text = "(lo stato ""impegnato"" è gestito solo nelle schede produzione)"
        '
        'AbilitaGestioneImpegnato
        '
        Me.AbilitaGestioneImpegnato.AutoSize = True
        Me.AbilitaGestioneImpegnato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaGestioneImpegnato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaGestioneImpegnato.Location = New System.Drawing.Point(9, 14)
        Me.AbilitaGestioneImpegnato.Name = "AbilitaGestioneImpegnato"
        Me.AbilitaGestioneImpegnato.Size = New System.Drawing.Size(226, 19)
        Me.AbilitaGestioneImpegnato.TabIndex = 1
        Me.AbilitaGestioneImpegnato.Text = "Abilita gestione articoli ""impegnati"""
        Me.AbilitaGestioneImpegnato.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox29)
        Me.TabPage4.Controls.Add(Me.GroupBox16)
        Me.TabPage4.Controls.Add(Me.GroupBox28)
        Me.TabPage4.Controls.Add(Me.GroupBox44)
        Me.TabPage4.Controls.Add(Me.GroupBox17)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(970, 568)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Stampa / Email"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Label67)
        Me.GroupBox29.Controls.Add(Me.SezioneTotaliInMinuscolo)
        Me.GroupBox29.Location = New System.Drawing.Point(3, -1)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(445, 42)
        Me.GroupBox29.TabIndex = 16
        Me.GroupBox29.TabStop = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Black
        Me.Label67.Location = New System.Drawing.Point(282, 16)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(144, 15)
        Me.Label67.TabIndex = 13
        Me.Label67.Text = "(es. ""Totale documento:"")"
        '
        'SezioneTotaliInMinuscolo
        '
        Me.SezioneTotaliInMinuscolo.AutoSize = True
        Me.SezioneTotaliInMinuscolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SezioneTotaliInMinuscolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SezioneTotaliInMinuscolo.Location = New System.Drawing.Point(11, 16)
        Me.SezioneTotaliInMinuscolo.Name = "SezioneTotaliInMinuscolo"
        Me.SezioneTotaliInMinuscolo.Size = New System.Drawing.Size(274, 19)
        Me.SezioneTotaliInMinuscolo.TabIndex = 0
        Me.SezioneTotaliInMinuscolo.Text = "Sezione ""Totali"" nei documenti in minuscolo"
        Me.SezioneTotaliInMinuscolo.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.GroupBox35)
        Me.GroupBox16.Controls.Add(Me.GroupBox34)
        Me.GroupBox16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox16.Location = New System.Drawing.Point(453, -1)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(511, 174)
        Me.GroupBox16.TabIndex = 10
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Dimensione caretteri in stampa documento"
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.DimensioneCarattereOggettoModelloSemplificato)
        Me.GroupBox35.Controls.Add(Me.Label64)
        Me.GroupBox35.Controls.Add(Me.Label63)
        Me.GroupBox35.Controls.Add(Me.DimensioneCarattereDescrizioneModelloSemplificato)
        Me.GroupBox35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox35.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox35.Location = New System.Drawing.Point(260, 26)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(243, 75)
        Me.GroupBox35.TabIndex = 24
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Modello ""semplificato"""
        '
        'DimensioneCarattereOggettoModelloSemplificato
        '
        Me.DimensioneCarattereOggettoModelloSemplificato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DimensioneCarattereOggettoModelloSemplificato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DimensioneCarattereOggettoModelloSemplificato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DimensioneCarattereOggettoModelloSemplificato.FormattingEnabled = True
        Me.DimensioneCarattereOggettoModelloSemplificato.Items.AddRange(New Object() {"7", "8", "9", "10", "12"})
        Me.DimensioneCarattereOggettoModelloSemplificato.Location = New System.Drawing.Point(190, 17)
        Me.DimensioneCarattereOggettoModelloSemplificato.Name = "DimensioneCarattereOggettoModelloSemplificato"
        Me.DimensioneCarattereOggettoModelloSemplificato.Size = New System.Drawing.Size(42, 23)
        Me.DimensioneCarattereOggettoModelloSemplificato.TabIndex = 16
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(133, 20)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(55, 15)
        Me.Label64.TabIndex = 15
        Me.Label64.Text = "Oggetto:"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(76, 46)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(112, 15)
        Me.Label63.TabIndex = 17
        Me.Label63.Text = "Corpo Documento:"
        Me.Label63.Visible = False
        '
        'DimensioneCarattereDescrizioneModelloSemplificato
        '
        Me.DimensioneCarattereDescrizioneModelloSemplificato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DimensioneCarattereDescrizioneModelloSemplificato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DimensioneCarattereDescrizioneModelloSemplificato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DimensioneCarattereDescrizioneModelloSemplificato.FormattingEnabled = True
        Me.DimensioneCarattereDescrizioneModelloSemplificato.Items.AddRange(New Object() {"7", "8", "9", "10", "12"})
        Me.DimensioneCarattereDescrizioneModelloSemplificato.Location = New System.Drawing.Point(190, 43)
        Me.DimensioneCarattereDescrizioneModelloSemplificato.Name = "DimensioneCarattereDescrizioneModelloSemplificato"
        Me.DimensioneCarattereDescrizioneModelloSemplificato.Size = New System.Drawing.Size(42, 23)
        Me.DimensioneCarattereDescrizioneModelloSemplificato.TabIndex = 18
        Me.DimensioneCarattereDescrizioneModelloSemplificato.Visible = False
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.DimensioneCarattereRigheDocumento)
        Me.GroupBox34.Controls.Add(Me.Label62)
        Me.GroupBox34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox34.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox34.Location = New System.Drawing.Point(9, 26)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(242, 75)
        Me.GroupBox34.TabIndex = 23
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Modello ""standard"""
        '
        'DimensioneCarattereRigheDocumento
        '
        Me.DimensioneCarattereRigheDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DimensioneCarattereRigheDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DimensioneCarattereRigheDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DimensioneCarattereRigheDocumento.FormattingEnabled = True
        Me.DimensioneCarattereRigheDocumento.Items.AddRange(New Object() {"7", "8", "9", "10", "12"})
        Me.DimensioneCarattereRigheDocumento.Location = New System.Drawing.Point(190, 18)
        Me.DimensioneCarattereRigheDocumento.Name = "DimensioneCarattereRigheDocumento"
        Me.DimensioneCarattereRigheDocumento.Size = New System.Drawing.Size(42, 23)
        Me.DimensioneCarattereRigheDocumento.TabIndex = 16
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(79, 21)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(109, 15)
        Me.Label62.TabIndex = 15
        Me.Label62.Text = "Righe documento:"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Label31)
        Me.GroupBox28.Controls.Add(Me.NumeroCopieStampaDocumento)
        Me.GroupBox28.Controls.Add(Me.Label22)
        Me.GroupBox28.Controls.Add(Me.StampantePredefinita)
        Me.GroupBox28.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox28.Location = New System.Drawing.Point(3, 42)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(445, 68)
        Me.GroupBox28.TabIndex = 15
        Me.GroupBox28.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(156, 41)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(238, 15)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = "N° Copie proposte in stampa documento:"
        '
        'NumeroCopieStampaDocumento
        '
        Me.NumeroCopieStampaDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NumeroCopieStampaDocumento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NumeroCopieStampaDocumento.FormattingEnabled = True
        Me.NumeroCopieStampaDocumento.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.NumeroCopieStampaDocumento.Location = New System.Drawing.Point(397, 38)
        Me.NumeroCopieStampaDocumento.Name = "NumeroCopieStampaDocumento"
        Me.NumeroCopieStampaDocumento.Size = New System.Drawing.Size(42, 23)
        Me.NumeroCopieStampaDocumento.TabIndex = 12
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(27, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(104, 15)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Stampante pred.:"
        '
        'StampantePredefinita
        '
        Me.StampantePredefinita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampantePredefinita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.StampantePredefinita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampantePredefinita.FormattingEnabled = True
        Me.StampantePredefinita.Location = New System.Drawing.Point(132, 13)
        Me.StampantePredefinita.Name = "StampantePredefinita"
        Me.StampantePredefinita.Size = New System.Drawing.Size(307, 23)
        Me.StampantePredefinita.TabIndex = 13
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.PercorsoAlternativoClientDiPosta)
        Me.GroupBox44.Controls.Add(Me.Label85)
        Me.GroupBox44.Controls.Add(Me.Label43)
        Me.GroupBox44.Controls.Add(Me.ClientDiPostaPredefinito)
        Me.GroupBox44.Location = New System.Drawing.Point(3, 106)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(445, 67)
        Me.GroupBox44.TabIndex = 17
        Me.GroupBox44.TabStop = False
        '
        'PercorsoAlternativoClientDiPosta
        '
        Me.PercorsoAlternativoClientDiPosta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PercorsoAlternativoClientDiPosta.BackColor = System.Drawing.Color.White
        Me.PercorsoAlternativoClientDiPosta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercorsoAlternativoClientDiPosta.Location = New System.Drawing.Point(132, 39)
        Me.PercorsoAlternativoClientDiPosta.MaxLength = 255
        Me.PercorsoAlternativoClientDiPosta.Name = "PercorsoAlternativoClientDiPosta"
        Me.PercorsoAlternativoClientDiPosta.Size = New System.Drawing.Size(307, 21)
        Me.PercorsoAlternativoClientDiPosta.TabIndex = 20
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label85.Location = New System.Drawing.Point(12, 41)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(119, 15)
        Me.Label85.TabIndex = 21
        Me.Label85.Text = "Percorso alternativo:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(9, 17)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(122, 15)
        Me.Label43.TabIndex = 14
        Me.Label43.Text = "Client di posta pred.:"
        '
        'ClientDiPostaPredefinito
        '
        Me.ClientDiPostaPredefinito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ClientDiPostaPredefinito.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ClientDiPostaPredefinito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientDiPostaPredefinito.FormattingEnabled = True
        Me.ClientDiPostaPredefinito.Items.AddRange(New Object() {"", "Outlook 2007", "Outlook 2010", "Outlook 2013", "Outlook 2016", "Mozilla Thunderbird", "Outlook 2003 / Windows Live Mail / Outlook Express"})
        Me.ClientDiPostaPredefinito.Location = New System.Drawing.Point(132, 14)
        Me.ClientDiPostaPredefinito.Name = "ClientDiPostaPredefinito"
        Me.ClientDiPostaPredefinito.Size = New System.Drawing.Size(307, 23)
        Me.ClientDiPostaPredefinito.TabIndex = 13
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label108)
        Me.GroupBox17.Controls.Add(Me.Label107)
        Me.GroupBox17.Controls.Add(Me.TestoPredefinitoEmail)
        Me.GroupBox17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(3, 173)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(961, 392)
        Me.GroupBox17.TabIndex = 11
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Testo predefinito email"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.Color.Gray
        Me.Label108.Location = New System.Drawing.Point(104, 359)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(113, 15)
        Me.Label108.TabIndex = 23
        Me.Label108.Text = "%RagioneSociale%"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label107.Location = New System.Drawing.Point(6, 359)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(101, 15)
        Me.Label107.TabIndex = 22
        Me.Label107.Text = "Ragione Sociale:"
        '
        'TestoPredefinitoEmail
        '
        Me.TestoPredefinitoEmail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TestoPredefinitoEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TestoPredefinitoEmail.Location = New System.Drawing.Point(6, 17)
        Me.TestoPredefinitoEmail.Multiline = True
        Me.TestoPredefinitoEmail.Name = "TestoPredefinitoEmail"
        Me.TestoPredefinitoEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TestoPredefinitoEmail.Size = New System.Drawing.Size(949, 337)
        Me.TestoPredefinitoEmail.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox43)
        Me.TabPage5.Controls.Add(Me.GroupBox42)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(970, 568)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "Varie"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.MetodoDiCompressioneFile)
        Me.GroupBox43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox43.ForeColor = System.Drawing.Color.DarkGray
        Me.GroupBox43.Location = New System.Drawing.Point(757, 3)
        Me.GroupBox43.Name = "GroupBox43"
    End Sub

End Class
