Partial Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()

        'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
        'Può essere modificata in Progettazione Windows Form.  
        'Non modificarla mediante l'editor del codice.
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SchedaArticolo))
        Me.Panel1.TabIndex = 70
        Me.ImmagineImponibileAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileAcquisto.ErrorImage = CType(resources.GetObject("ImmagineImponibileAcquisto.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileAcquisto.Image = CType(resources.GetObject("ImmagineImponibileAcquisto.Image"), System.Drawing.Image)
        Me.ImmagineImponibileAcquisto.InitialImage = CType(resources.GetObject("ImmagineImponibileAcquisto.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileAcquisto.Location = New System.Drawing.Point(18, 2)
        Me.ImmagineImponibileAcquisto.Name = "ImmagineImponibileAcquisto"
        Me.ImmagineImponibileAcquisto.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileAcquisto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileAcquisto.TabIndex = 60
        Me.ImmagineImponibileAcquisto.TabStop = False
        Me.ImmagineIvatoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoAcquisto.ErrorImage = CType(resources.GetObject("ImmagineIvatoAcquisto.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoAcquisto.Image = CType(resources.GetObject("ImmagineIvatoAcquisto.Image"), System.Drawing.Image)
        Me.ImmagineIvatoAcquisto.InitialImage = CType(resources.GetObject("ImmagineIvatoAcquisto.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoAcquisto.Location = New System.Drawing.Point(151, 2)
        Me.ImmagineIvatoAcquisto.Name = "ImmagineIvatoAcquisto"
        Me.ImmagineIvatoAcquisto.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoAcquisto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoAcquisto.TabIndex = 61
        Me.ImmagineIvatoAcquisto.TabStop = False
        Me.PredefinitoAcquisto.AutoSize = True
        Me.PredefinitoAcquisto.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoAcquisto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoAcquisto.Location = New System.Drawing.Point(2, 1)
        Me.PredefinitoAcquisto.Name = "PredefinitoAcquisto"
        Me.PredefinitoAcquisto.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoAcquisto.TabIndex = 58
        Me.PredefinitoAcquisto.Text = " "
        Me.PredefinitoAcquisto.UseVisualStyleBackColor = False
        Me.PredefinitoAcquistoIvato.AutoSize = True
        Me.PredefinitoAcquistoIvato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoAcquistoIvato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoAcquistoIvato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoAcquistoIvato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoAcquistoIvato.Location = New System.Drawing.Point(134, 1)
        Me.PredefinitoAcquistoIvato.Name = "PredefinitoAcquistoIvato"
        Me.PredefinitoAcquistoIvato.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoAcquistoIvato.TabIndex = 59
        Me.PredefinitoAcquistoIvato.Text = " "
        Me.PredefinitoAcquistoIvato.UseVisualStyleBackColor = False
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.ImmagineImponibileVendita1)
        Me.Panel3.Controls.Add(Me.ImmagineIvatoVendita1)
        Me.Panel3.Controls.Add(Me.PredefinitoVendita1)
        Me.Panel3.Controls.Add(Me.PredefinitoVendita1Ivato)
        Me.Panel3.Location = New System.Drawing.Point(158, 50)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(170, 21)
        Me.Panel3.TabIndex = 71
        Me.ImmagineImponibileVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita1.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita1.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita1.Image = CType(resources.GetObject("ImmagineImponibileVendita1.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita1.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita1.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita1.Location = New System.Drawing.Point(18, 2)
        Me.ImmagineImponibileVendita1.Name = "ImmagineImponibileVendita1"
        Me.ImmagineImponibileVendita1.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita1.TabIndex = 60
        Me.ImmagineImponibileVendita1.TabStop = False
        Me.ImmagineIvatoVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita1.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita1.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita1.Image = CType(resources.GetObject("ImmagineIvatoVendita1.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita1.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita1.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita1.Location = New System.Drawing.Point(151, 2)
        Me.ImmagineIvatoVendita1.Name = "ImmagineIvatoVendita1"
        Me.ImmagineIvatoVendita1.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita1.TabIndex = 61
        Me.ImmagineIvatoVendita1.TabStop = False
        Me.PredefinitoVendita1.AutoSize = True
        Me.PredefinitoVendita1.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita1.Location = New System.Drawing.Point(2, 1)
        Me.PredefinitoVendita1.Name = "PredefinitoVendita1"
        Me.PredefinitoVendita1.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoVendita1.TabIndex = 58
        Me.PredefinitoVendita1.Text = " "
        Me.PredefinitoVendita1.UseVisualStyleBackColor = False
        Me.PredefinitoVendita1Ivato.AutoSize = True
        Me.PredefinitoVendita1Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita1Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita1Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita1Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita1Ivato.Location = New System.Drawing.Point(134, 1)
        Me.PredefinitoVendita1Ivato.Name = "PredefinitoVendita1Ivato"
        Me.PredefinitoVendita1Ivato.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoVendita1Ivato.TabIndex = 59
        Me.PredefinitoVendita1Ivato.Text = " "
        Me.PredefinitoVendita1Ivato.UseVisualStyleBackColor = False
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.ImmagineImponibileVendita2)
        Me.Panel4.Controls.Add(Me.ImmagineIvatoVendita2)
        Me.Panel4.Controls.Add(Me.PredefinitoVendita2)
        Me.Panel4.Controls.Add(Me.PredefinitoVendita2Ivato)
        Me.Panel4.Location = New System.Drawing.Point(158, 72)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(170, 21)
        Me.Panel4.TabIndex = 72
        Me.ImmagineImponibileVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita2.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita2.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita2.Image = CType(resources.GetObject("ImmagineImponibileVendita2.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita2.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita2.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita2.Location = New System.Drawing.Point(18, 2)
        Me.ImmagineImponibileVendita2.Name = "ImmagineImponibileVendita2"
        Me.ImmagineImponibileVendita2.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita2.TabIndex = 60
        Me.ImmagineImponibileVendita2.TabStop = False
        Me.ImmagineIvatoVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita2.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita2.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita2.Image = CType(resources.GetObject("ImmagineIvatoVendita2.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita2.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita2.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita2.Location = New System.Drawing.Point(151, 2)
        Me.ImmagineIvatoVendita2.Name = "ImmagineIvatoVendita2"
        Me.ImmagineIvatoVendita2.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita2.TabIndex = 61
        Me.ImmagineIvatoVendita2.TabStop = False
        Me.PredefinitoVendita2.AutoSize = True
        Me.PredefinitoVendita2.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita2.Location = New System.Drawing.Point(2, 1)
        Me.PredefinitoVendita2.Name = "PredefinitoVendita2"
        Me.PredefinitoVendita2.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoVendita2.TabIndex = 58
        Me.PredefinitoVendita2.Text = " "
        Me.PredefinitoVendita2.UseVisualStyleBackColor = False
        Me.PredefinitoVendita2Ivato.AutoSize = True
        Me.PredefinitoVendita2Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita2Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita2Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita2Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita2Ivato.Location = New System.Drawing.Point(134, 1)
        Me.PredefinitoVendita2Ivato.Name = "PredefinitoVendita2Ivato"
        Me.PredefinitoVendita2Ivato.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoVendita2Ivato.TabIndex = 59
        Me.PredefinitoVendita2Ivato.Text = " "
        Me.PredefinitoVendita2Ivato.UseVisualStyleBackColor = False
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.Controls.Add(Me.ImmagineImponibileVendita3)
        Me.Panel5.Controls.Add(Me.ImmagineIvatoVendita3)
        Me.Panel5.Controls.Add(Me.PredefinitoVendita3)
        Me.Panel5.Controls.Add(Me.PredefinitoVendita3Ivato)
        Me.Panel5.Location = New System.Drawing.Point(158, 94)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(170, 21)
        Me.Panel5.TabIndex = 73
        Me.ImmagineImponibileVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita3.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita3.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita3.Image = CType(resources.GetObject("ImmagineImponibileVendita3.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita3.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita3.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita3.Location = New System.Drawing.Point(18, 2)
        Me.ImmagineImponibileVendita3.Name = "ImmagineImponibileVendita3"
        Me.ImmagineImponibileVendita3.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita3.TabIndex = 60
        Me.ImmagineImponibileVendita3.TabStop = False
        Me.ImmagineIvatoVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita3.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita3.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita3.Image = CType(resources.GetObject("ImmagineIvatoVendita3.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita3.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita3.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita3.Location = New System.Drawing.Point(151, 2)
        Me.ImmagineIvatoVendita3.Name = "ImmagineIvatoVendita3"
        Me.ImmagineIvatoVendita3.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita3.TabIndex = 61
        Me.ImmagineIvatoVendita3.TabStop = False
        Me.PredefinitoVendita3.AutoSize = True
        Me.PredefinitoVendita3.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita3.Location = New System.Drawing.Point(2, 1)
        Me.PredefinitoVendita3.Name = "PredefinitoVendita3"
        Me.PredefinitoVendita3.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoVendita3.TabIndex = 58
        Me.PredefinitoVendita3.Text = " "
        Me.PredefinitoVendita3.UseVisualStyleBackColor = False
        Me.PredefinitoVendita3Ivato.AutoSize = True
        Me.PredefinitoVendita3Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita3Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita3Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita3Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita3Ivato.Location = New System.Drawing.Point(134, 1)
        Me.PredefinitoVendita3Ivato.Name = "PredefinitoVendita3Ivato"
        Me.PredefinitoVendita3Ivato.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoVendita3Ivato.TabIndex = 59
        Me.PredefinitoVendita3Ivato.Text = " "
        Me.PredefinitoVendita3Ivato.UseVisualStyleBackColor = False
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.ImmagineImponibileVendita4)
        Me.Panel6.Controls.Add(Me.ImmagineIvatoVendita4)
        Me.Panel6.Controls.Add(Me.PredefinitoVendita4)
        Me.Panel6.Controls.Add(Me.PredefinitoVendita4Ivato)
        Me.Panel6.Location = New System.Drawing.Point(158, 116)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(170, 21)
        Me.Panel6.TabIndex = 74
        Me.ImmagineImponibileVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita4.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita4.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita4.Image = CType(resources.GetObject("ImmagineImponibileVendita4.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita4.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita4.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita4.Location = New System.Drawing.Point(18, 2)
        Me.ImmagineImponibileVendita4.Name = "ImmagineImponibileVendita4"
        Me.ImmagineImponibileVendita4.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita4.TabIndex = 60
        Me.ImmagineImponibileVendita4.TabStop = False
        Me.ImmagineIvatoVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita4.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita4.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita4.Image = CType(resources.GetObject("ImmagineIvatoVendita4.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita4.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita4.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita4.Location = New System.Drawing.Point(151, 2)
        Me.ImmagineIvatoVendita4.Name = "ImmagineIvatoVendita4"
        Me.ImmagineIvatoVendita4.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita4.TabIndex = 61
        Me.ImmagineIvatoVendita4.TabStop = False
        Me.PredefinitoVendita4.AutoSize = True
        Me.PredefinitoVendita4.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita4.Location = New System.Drawing.Point(2, 1)
        Me.PredefinitoVendita4.Name = "PredefinitoVendita4"
        Me.PredefinitoVendita4.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoVendita4.TabIndex = 58
        Me.PredefinitoVendita4.Text = " "
        Me.PredefinitoVendita4.UseVisualStyleBackColor = False
        Me.PredefinitoVendita4Ivato.AutoSize = True
        Me.PredefinitoVendita4Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita4Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita4Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita4Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita4Ivato.Location = New System.Drawing.Point(134, 1)
        Me.PredefinitoVendita4Ivato.Name = "PredefinitoVendita4Ivato"
        Me.PredefinitoVendita4Ivato.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoVendita4Ivato.TabIndex = 59
        Me.PredefinitoVendita4Ivato.Text = " "
        Me.PredefinitoVendita4Ivato.UseVisualStyleBackColor = False
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.Controls.Add(Me.ImmagineImponibileVendita5)
        Me.Panel7.Controls.Add(Me.ImmagineIvatoVendita5)
        Me.Panel7.Controls.Add(Me.PredefinitoVendita5)
        Me.Panel7.Controls.Add(Me.PredefinitoVendita5Ivato)
        Me.Panel7.Location = New System.Drawing.Point(158, 138)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(170, 21)
        Me.Panel7.TabIndex = 75
        Me.ImmagineImponibileVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineImponibileVendita5.ErrorImage = CType(resources.GetObject("ImmagineImponibileVendita5.ErrorImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita5.Image = CType(resources.GetObject("ImmagineImponibileVendita5.Image"), System.Drawing.Image)
        Me.ImmagineImponibileVendita5.InitialImage = CType(resources.GetObject("ImmagineImponibileVendita5.InitialImage"), System.Drawing.Image)
        Me.ImmagineImponibileVendita5.Location = New System.Drawing.Point(18, 2)
        Me.ImmagineImponibileVendita5.Name = "ImmagineImponibileVendita5"
        Me.ImmagineImponibileVendita5.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineImponibileVendita5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineImponibileVendita5.TabIndex = 60
        Me.ImmagineImponibileVendita5.TabStop = False
        Me.ImmagineIvatoVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImmagineIvatoVendita5.ErrorImage = CType(resources.GetObject("ImmagineIvatoVendita5.ErrorImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita5.Image = CType(resources.GetObject("ImmagineIvatoVendita5.Image"), System.Drawing.Image)
        Me.ImmagineIvatoVendita5.InitialImage = CType(resources.GetObject("ImmagineIvatoVendita5.InitialImage"), System.Drawing.Image)
        Me.ImmagineIvatoVendita5.Location = New System.Drawing.Point(151, 2)
        Me.ImmagineIvatoVendita5.Name = "ImmagineIvatoVendita5"
        Me.ImmagineIvatoVendita5.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineIvatoVendita5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineIvatoVendita5.TabIndex = 61
        Me.ImmagineIvatoVendita5.TabStop = False
        Me.PredefinitoVendita5.AutoSize = True
        Me.PredefinitoVendita5.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita5.Location = New System.Drawing.Point(2, 1)
        Me.PredefinitoVendita5.Name = "PredefinitoVendita5"
        Me.PredefinitoVendita5.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoVendita5.TabIndex = 58
        Me.PredefinitoVendita5.Text = " "
        Me.PredefinitoVendita5.UseVisualStyleBackColor = False
        Me.PredefinitoVendita5Ivato.AutoSize = True
        Me.PredefinitoVendita5Ivato.BackColor = System.Drawing.Color.Transparent
        Me.PredefinitoVendita5Ivato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoVendita5Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoVendita5Ivato.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PredefinitoVendita5Ivato.Location = New System.Drawing.Point(134, 1)
        Me.PredefinitoVendita5Ivato.Name = "PredefinitoVendita5Ivato"
        Me.PredefinitoVendita5Ivato.Size = New System.Drawing.Size(28, 19)
        Me.PredefinitoVendita5Ivato.TabIndex = 59
        Me.PredefinitoVendita5Ivato.Text = " "
        Me.PredefinitoVendita5Ivato.UseVisualStyleBackColor = False
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Gray
        Me.Label57.Location = New System.Drawing.Point(2, 9)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(556, 17)
        Me.Label57.TabIndex = 268
        Me.Label57.Text = "Listini ..."
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Sconto2Vendita5.BackColor = System.Drawing.Color.White
        Me.Sconto2Vendita5.Location = New System.Drawing.Point(52, 141)
        Me.Sconto2Vendita5.Name = "Sconto2Vendita5"
        Me.Sconto2Vendita5.Size = New System.Drawing.Size(36, 20)
        Me.Sconto2Vendita5.TabIndex = 17
        Me.Sconto2Vendita5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto2Vendita4.BackColor = System.Drawing.Color.White
        Me.Sconto2Vendita4.Location = New System.Drawing.Point(52, 118)
        Me.Sconto2Vendita4.Name = "Sconto2Vendita4"
        Me.Sconto2Vendita4.Size = New System.Drawing.Size(36, 20)
        Me.Sconto2Vendita4.TabIndex = 14
        Me.Sconto2Vendita4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto2Vendita3.BackColor = System.Drawing.Color.White
        Me.Sconto2Vendita3.Location = New System.Drawing.Point(52, 95)
        Me.Sconto2Vendita3.Name = "Sconto2Vendita3"
        Me.Sconto2Vendita3.Size = New System.Drawing.Size(36, 20)
        Me.Sconto2Vendita3.TabIndex = 11
        Me.Sconto2Vendita3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto2Vendita2.BackColor = System.Drawing.Color.White
        Me.Sconto2Vendita2.Location = New System.Drawing.Point(52, 72)
        Me.Sconto2Vendita2.Name = "Sconto2Vendita2"
        Me.Sconto2Vendita2.Size = New System.Drawing.Size(36, 20)
        Me.Sconto2Vendita2.TabIndex = 8
        Me.Sconto2Vendita2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto2Vendita1.BackColor = System.Drawing.Color.White
        Me.Sconto2Vendita1.Location = New System.Drawing.Point(52, 49)
        Me.Sconto2Vendita1.Name = "Sconto2Vendita1"
        Me.Sconto2Vendita1.Size = New System.Drawing.Size(36, 20)
        Me.Sconto2Vendita1.TabIndex = 5
        Me.Sconto2Vendita1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto2Acquisto.BackColor = System.Drawing.Color.White
        Me.Sconto2Acquisto.Location = New System.Drawing.Point(52, 26)
        Me.Sconto2Acquisto.Name = "Sconto2Acquisto"
        Me.Sconto2Acquisto.Size = New System.Drawing.Size(36, 20)
        Me.Sconto2Acquisto.TabIndex = 2
        Me.Sconto2Acquisto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto1Vendita5.BackColor = System.Drawing.Color.White
        Me.Sconto1Vendita5.Location = New System.Drawing.Point(14, 141)
        Me.Sconto1Vendita5.Name = "Sconto1Vendita5"
        Me.Sconto1Vendita5.Size = New System.Drawing.Size(36, 20)
        Me.Sconto1Vendita5.TabIndex = 16
        Me.Sconto1Vendita5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto1Vendita4.BackColor = System.Drawing.Color.White
        Me.Sconto1Vendita4.Location = New System.Drawing.Point(14, 118)
        Me.Sconto1Vendita4.Name = "Sconto1Vendita4"
        Me.Sconto1Vendita4.Size = New System.Drawing.Size(36, 20)
        Me.Sconto1Vendita4.TabIndex = 13
        Me.Sconto1Vendita4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto1Vendita3.BackColor = System.Drawing.Color.White
        Me.Sconto1Vendita3.Location = New System.Drawing.Point(14, 95)
        Me.Sconto1Vendita3.Name = "Sconto1Vendita3"
        Me.Sconto1Vendita3.Size = New System.Drawing.Size(36, 20)
        Me.Sconto1Vendita3.TabIndex = 10
        Me.Sconto1Vendita3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto1Vendita2.BackColor = System.Drawing.Color.White
        Me.Sconto1Vendita2.Location = New System.Drawing.Point(14, 72)
        Me.Sconto1Vendita2.Name = "Sconto1Vendita2"
        Me.Sconto1Vendita2.Size = New System.Drawing.Size(36, 20)
        Me.Sconto1Vendita2.TabIndex = 7
        Me.Sconto1Vendita2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto1Vendita1.BackColor = System.Drawing.Color.White
        Me.Sconto1Vendita1.Location = New System.Drawing.Point(14, 49)
        Me.Sconto1Vendita1.Name = "Sconto1Vendita1"
        Me.Sconto1Vendita1.Size = New System.Drawing.Size(36, 20)
        Me.Sconto1Vendita1.TabIndex = 4
        Me.Sconto1Vendita1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto1Acquisto.BackColor = System.Drawing.Color.White
        Me.Sconto1Acquisto.Location = New System.Drawing.Point(14, 26)
        Me.Sconto1Acquisto.Name = "Sconto1Acquisto"
        Me.Sconto1Acquisto.Size = New System.Drawing.Size(36, 20)
        Me.Sconto1Acquisto.TabIndex = 1
        Me.Sconto1Acquisto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.UM)
        Me.GroupBox3.Controls.Add(Me.CodiceIva)
        Me.GroupBox3.Controls.Add(Me.ValoreIva)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 231)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(183, 54)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(2, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(179, 17)
        Me.Label9.TabIndex = 267
        Me.Label9.Text = "U.M.               / Cod. Iva           %"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(167, 90)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(269, 45)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Formati supportati: .jpg / .png / .bmp " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Se l'immagine supera la d" & _
            "imensione di 1024px " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "verrà automaticamente ridimensionata"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PercorsoImmagine.Location = New System.Drawing.Point(10, 120)
        Me.PercorsoImmagine.Name = "PercorsoImmagine"
        Me.PercorsoImmagine.Size = New System.Drawing.Size(136, 21)
        Me.PercorsoImmagine.TabIndex = 20
        Me.PercorsoImmagine.Visible = False
        Me.ImmagineArticolo.BackColor = System.Drawing.Color.LightGray
        Me.ImmagineArticolo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImmagineArticolo.Image = CType(resources.GetObject("ImmagineArticolo.Image"), System.Drawing.Image)
        Me.ImmagineArticolo.Location = New System.Drawing.Point(3, 28)
        Me.ImmagineArticolo.Name = "ImmagineArticolo"
        Me.ImmagineArticolo.Size = New System.Drawing.Size(160, 119)
        Me.ImmagineArticolo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImmagineArticolo.TabIndex = 17
        Me.ImmagineArticolo.TabStop = False
        Me.CancellaImmagineArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaImmagineArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancellaImmagineArticolo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaImmagineArticolo.Image = CType(resources.GetObject("CancellaImmagineArticolo.Image"), System.Drawing.Image)
        Me.CancellaImmagineArticolo.Location = New System.Drawing.Point(432, 27)
        Me.CancellaImmagineArticolo.Name = "CancellaImmagineArticolo"
        Me.CancellaImmagineArticolo.Size = New System.Drawing.Size(54, 59)
        Me.CancellaImmagineArticolo.TabIndex = 16
        Me.CancellaImmagineArticolo.TabStop = False
        Me.CancellaImmagineArticolo.UseVisualStyleBackColor = True
        Me.SelezionaImmagineArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaImmagineArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaImmagineArticolo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelezionaImmagineArticolo.Image = CType(resources.GetObject("SelezionaImmagineArticolo.Image"), System.Drawing.Image)
        Me.SelezionaImmagineArticolo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaImmagineArticolo.Location = New System.Drawing.Point(164, 27)
        Me.SelezionaImmagineArticolo.Name = "SelezionaImmagineArticolo"
        Me.SelezionaImmagineArticolo.Size = New System.Drawing.Size(269, 59)
        Me.SelezionaImmagineArticolo.TabIndex = 15
        Me.SelezionaImmagineArticolo.TabStop = False
        Me.SelezionaImmagineArticolo.Text = "Seleziona Immagine"
        Me.SelezionaImmagineArticolo.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.Note)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(293, 589)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(271, 103)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.Label40.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Gray
        Me.Label40.Location = New System.Drawing.Point(2, 9)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(267, 17)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "Note Articolo"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Note.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Note.BackColor = System.Drawing.Color.White
        Me.Note.Location = New System.Drawing.Point(2, 27)
        Me.Note.Multiline = True
        Me.Note.Name = "Note"
        Me.Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Note.Size = New System.Drawing.Size(267, 73)
        Me.Note.TabIndex = 3
        Me.ImmagineNoPredefinito.ErrorImage = CType(resources.GetObject("ImmagineNoPredefinito.ErrorImage"), System.Drawing.Image)
        Me.ImmagineNoPredefinito.Image = CType(resources.GetObject("ImmagineNoPredefinito.Image"), System.Drawing.Image)
        Me.ImmagineNoPredefinito.InitialImage = CType(resources.GetObject("ImmagineNoPredefinito.InitialImage"), System.Drawing.Image)
        Me.ImmagineNoPredefinito.Location = New System.Drawing.Point(89, 748)
        Me.ImmagineNoPredefinito.Name = "ImmagineNoPredefinito"
        Me.ImmagineNoPredefinito.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineNoPredefinito.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineNoPredefinito.TabIndex = 63
        Me.ImmagineNoPredefinito.TabStop = False
        Me.ImmagineNoPredefinito.Visible = False
        Me.ImmaginePredefinito.ErrorImage = CType(resources.GetObject("ImmaginePredefinito.ErrorImage"), System.Drawing.Image)
        Me.ImmaginePredefinito.Image = CType(resources.GetObject("ImmaginePredefinito.Image"), System.Drawing.Image)
        Me.ImmaginePredefinito.InitialImage = CType(resources.GetObject("ImmaginePredefinito.InitialImage"), System.Drawing.Image)
        Me.ImmaginePredefinito.Location = New System.Drawing.Point(63, 747)
        Me.ImmaginePredefinito.Name = "ImmaginePredefinito"
        Me.ImmaginePredefinito.Size = New System.Drawing.Size(16, 16)
        Me.ImmaginePredefinito.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmaginePredefinito.TabIndex = 62
        Me.ImmaginePredefinito.TabStop = False
        Me.ImmaginePredefinito.Visible = False
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.ArticoloComposto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ArticoloComposto.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArticoloComposto.ForeColor = System.Drawing.Color.Gray
        Me.ArticoloComposto.Location = New System.Drawing.Point(148, 11)
        Me.ArticoloComposto.Name = "ArticoloComposto"
        Me.ArticoloComposto.Size = New System.Drawing.Size(169, 24)
        Me.ArticoloComposto.TabIndex = 0
        Me.ArticoloComposto.Text = "Articolo composto"
        Me.ArticoloComposto.UseVisualStyleBackColor = True
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Gray
        Me.Label28.Location = New System.Drawing.Point(111, 14)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(13, 19)
        Me.Label28.TabIndex = 19
        Me.Label28.Text = "/"
        Me.Articolo.Checked = True
        Me.Articolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo.ForeColor = System.Drawing.Color.Gray
        Me.Articolo.Location = New System.Drawing.Point(7, 11)
        Me.Articolo.Name = "Articolo"
        Me.Articolo.Size = New System.Drawing.Size(88, 24)
        Me.Articolo.TabIndex = 18
        Me.Articolo.TabStop = True
        Me.Articolo.Text = "Articolo"
        Me.Articolo.UseVisualStyleBackColor = True
        Me.GroupBoxTipologiaArticolo.Controls.Add(Me.PanelTipologiaArticolo)
        Me.GroupBoxTipologiaArticolo.Controls.Add(Me.PanelKitProduzione)
        Me.GroupBoxTipologiaArticolo.Controls.Add(Me.Label28)
        Me.GroupBoxTipologiaArticolo.Controls.Add(Me.Articolo)
        Me.GroupBoxTipologiaArticolo.Controls.Add(Me.ArticoloComposto)
        Me.GroupBoxTipologiaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxTipologiaArticolo.Location = New System.Drawing.Point(4, 54)
        Me.GroupBoxTipologiaArticolo.Name = "GroupBoxTipologiaArticolo"
        Me.GroupBoxTipologiaArticolo.Size = New System.Drawing.Size(560, 39)
        Me.GroupBoxTipologiaArticolo.TabIndex = 166
        Me.GroupBoxTipologiaArticolo.TabStop = False
        Me.PanelTipologiaArticolo.Controls.Add(Me.LabelKITProduzione)
        Me.PanelTipologiaArticolo.Controls.Add(Me.Label33)
        Me.PanelTipologiaArticolo.Controls.Add(Me.LabelTipologiaArticolo)
        Me.PanelTipologiaArticolo.Location = New System.Drawing.Point(3, 10)
        Me.PanelTipologiaArticolo.Name = "PanelTipologiaArticolo"
        Me.PanelTipologiaArticolo.Size = New System.Drawing.Size(554, 26)
        Me.PanelTipologiaArticolo.TabIndex = 8
        Me.PanelTipologiaArticolo.Visible = False
        Me.LabelKITProduzione.AutoSize = True
        Me.LabelKITProduzione.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelKITProduzione.ForeColor = System.Drawing.Color.Maroon
        Me.LabelKITProduzione.Location = New System.Drawing.Point(263, 4)
        Me.LabelKITProduzione.Name = "LabelKITProduzione"
        Me.LabelKITProduzione.Size = New System.Drawing.Size(95, 18)
        Me.LabelKITProduzione.TabIndex = 2
        Me.LabelKITProduzione.Text = "(produzione)"
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Gray
        Me.Label33.Location = New System.Drawing.Point(4, 5)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(86, 19)
        Me.Label33.TabIndex = 1
        Me.Label33.Text = "Tipologia:"
        Me.LabelTipologiaArticolo.AutoSize = True
        Me.LabelTipologiaArticolo.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTipologiaArticolo.ForeColor = System.Drawing.Color.Maroon
        Me.LabelTipologiaArticolo.Location = New System.Drawing.Point(92, 5)
        Me.LabelTipologiaArticolo.Name = "LabelTipologiaArticolo"
        Me.LabelTipologiaArticolo.Size = New System.Drawing.Size(152, 19)
        Me.LabelTipologiaArticolo.TabIndex = 0
        Me.LabelTipologiaArticolo.Text = "Articolo Composto"
        Me.PanelKitProduzione.BackColor = System.Drawing.Color.White
        Me.PanelKitProduzione.Controls.Add(Me.ArticoloCompostoProduzione)
        Me.PanelKitProduzione.Controls.Add(Me.Label35)
        Me.PanelKitProduzione.Controls.Add(Me.Label34)
        Me.PanelKitProduzione.Controls.Add(Me.Label32)
        Me.PanelKitProduzione.Controls.Add(Me.ArticoloCompostoKit)
        Me.PanelKitProduzione.Enabled = False
        Me.PanelKitProduzione.Location = New System.Drawing.Point(355, 13)
        Me.PanelKitProduzione.Name = "PanelKitProduzione"
        Me.PanelKitProduzione.Size = New System.Drawing.Size(197, 20)
        Me.PanelKitProduzione.TabIndex = 20
        Me.ArticoloCompostoProduzione.AutoSize = True
        Me.ArticoloCompostoProduzione.BackColor = System.Drawing.Color.White
        Me.ArticoloCompostoProduzione.Checked = True
        Me.ArticoloCompostoProduzione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ArticoloCompostoProduzione.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArticoloCompostoProduzione.ForeColor = System.Drawing.Color.Maroon
        Me.ArticoloCompostoProduzione.Location = New System.Drawing.Point(14, -1)
        Me.ArticoloCompostoProduzione.Name = "ArticoloCompostoProduzione"
        Me.ArticoloCompostoProduzione.Size = New System.Drawing.Size(100, 21)
        Me.ArticoloCompostoProduzione.TabIndex = 21
        Me.ArticoloCompostoProduzione.TabStop = True
        Me.ArticoloCompostoProduzione.Text = "Produzione"
        Me.ArticoloCompostoProduzione.UseVisualStyleBackColor = False
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.White
        Me.Label35.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Gray
        Me.Label35.Location = New System.Drawing.Point(2, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(13, 18)
        Me.Label35.TabIndex = 23
        Me.Label35.Text = "("
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.White
        Me.Label34.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Gray
        Me.Label34.Location = New System.Drawing.Point(179, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 18)
        Me.Label34.TabIndex = 22
        Me.Label34.Text = ")"
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.White
        Me.Label32.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Gray
        Me.Label32.Location = New System.Drawing.Point(114, 1)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(12, 18)
        Me.Label32.TabIndex = 20
        Me.Label32.Text = "/"
        Me.ArticoloCompostoKit.AutoSize = True
        Me.ArticoloCompostoKit.BackColor = System.Drawing.Color.White
        Me.ArticoloCompostoKit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ArticoloCompostoKit.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArticoloCompostoKit.ForeColor = System.Drawing.Color.Maroon
        Me.ArticoloCompostoKit.Location = New System.Drawing.Point(130, -1)
        Me.ArticoloCompostoKit.Name = "ArticoloCompostoKit"
        Me.ArticoloCompostoKit.Size = New System.Drawing.Size(48, 21)
        Me.ArticoloCompostoKit.TabIndex = 19
        Me.ArticoloCompostoKit.Text = "KIT"
        Me.ArticoloCompostoKit.UseVisualStyleBackColor = False
        Me.GroupBoxFornitori.Controls.Add(Me.ScontoFornitoreTEXT)
        Me.GroupBoxFornitori.Controls.Add(Me.Label26)
        Me.GroupBoxFornitori.Controls.Add(Me.Sconto2Fornitore)
        Me.GroupBoxFornitori.Controls.Add(Me.Sconto1Fornitore)
        Me.GroupBoxFornitori.Controls.Add(Me.VisualizzaUltimiAcquisti)
        Me.GroupBoxFornitori.Controls.Add(Me.InformazioniPrezziFornitori)
        Me.GroupBoxFornitori.Controls.Add(Me.AggiornaSoloPrezzoFornitore)
        Me.GroupBoxFornitori.Controls.Add(Me.PrezzoFornitore)
        Me.GroupBoxFornitori.Controls.Add(Me.CodiceArticoloFornitore)
        Me.GroupBoxFornitori.Controls.Add(Me.IndiceFornitori)
        Me.GroupBoxFornitori.Controls.Add(Me.IndiceFornitore)
        Me.GroupBoxFornitori.Controls.Add(Me.CodiceFornitore)
        Me.GroupBoxFornitori.Controls.Add(Me.Fornitore)
        Me.GroupBoxFornitori.Controls.Add(Me.CancellaTuttiFornitori)
        Me.GroupBoxFornitori.Controls.Add(Me.InserisciFornitore)
        Me.GroupBoxFornitori.Controls.Add(Me.GrigliaFornitori)
        Me.GroupBoxFornitori.Enabled = False
        Me.GroupBoxFornitori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxFornitori.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxFornitori.Location = New System.Drawing.Point(782, 339)
        Me.GroupBoxFornitori.Name = "GroupBoxFornitori"
        Me.GroupBoxFornitori.Size = New System.Drawing.Size(488, 203)
        Me.GroupBoxFornitori.TabIndex = 168
        Me.GroupBoxFornitori.TabStop = False
        Me.ScontoFornitoreTEXT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScontoFornitoreTEXT.Location = New System.Drawing.Point(385, 27)
        Me.ScontoFornitoreTEXT.MaxLength = 255
        Me.ScontoFornitoreTEXT.Multiline = True
        Me.ScontoFornitoreTEXT.Name = "ScontoFornitoreTEXT"
        Me.ScontoFornitoreTEXT.Size = New System.Drawing.Size(53, 23)
        Me.ScontoFornitoreTEXT.TabIndex = 267
        Me.Label26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Gray
        Me.Label26.Location = New System.Drawing.Point(2, 9)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(484, 17)
        Me.Label26.TabIndex = 266
        Me.Label26.Text = "Fornitori Articolo"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Sconto2Fornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sconto2Fornitore.Location = New System.Drawing.Point(385, 82)
        Me.Sconto2Fornitore.MaxLength = 255
        Me.Sconto2Fornitore.Multiline = True
        Me.Sconto2Fornitore.Name = "Sconto2Fornitore"
        Me.Sconto2Fornitore.Size = New System.Drawing.Size(26, 23)
        Me.Sconto2Fornitore.TabIndex = 153
        Me.Sconto2Fornitore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto2Fornitore.Visible = False
        Me.Sconto1Fornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sconto1Fornitore.Location = New System.Drawing.Point(358, 82)
        Me.Sconto1Fornitore.MaxLength = 255
        Me.Sconto1Fornitore.Multiline = True
        Me.Sconto1Fornitore.Name = "Sconto1Fornitore"
        Me.Sconto1Fornitore.Size = New System.Drawing.Size(26, 23)
        Me.Sconto1Fornitore.TabIndex = 152
        Me.Sconto1Fornitore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Sconto1Fornitore.Visible = False
        Me.VisualizzaUltimiAcquisti.AutoSize = True
        Me.VisualizzaUltimiAcquisti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaUltimiAcquisti.Enabled = False
        Me.VisualizzaUltimiAcquisti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub

End Class
