Partial Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice. 
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configurazioni))
        Me.ColoreLinea.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ColoreLinea.Location = New System.Drawing.Point(378, 2)
        Me.ColoreLinea.Name = "ColoreLinea"
        Me.ColoreLinea.Size = New System.Drawing.Size(30, 24)
        Me.ColoreLinea.TabIndex = 225
        Me.ColoreLinea.TabStop = False
        Me.ColoreLinea.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.RagioneSociale)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.GroupBox18)
        Me.Panel1.Location = New System.Drawing.Point(6, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(418, 95)
        Me.Panel1.TabIndex = 217
        '
        'RagioneSociale
        '
        Me.RagioneSociale.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.RagioneSociale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSociale.Location = New System.Drawing.Point(116, 7)
        Me.RagioneSociale.MaxLength = 255
        Me.RagioneSociale.Name = "RagioneSociale"
        Me.RagioneSociale.Size = New System.Drawing.Size(297, 21)
        Me.RagioneSociale.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ragione Sociale:"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label29)
        Me.GroupBox18.Controls.Add(Me.ColoreRagioneSociale)
        Me.GroupBox18.Controls.Add(Me.RagioneSocialeGrassetto)
        Me.GroupBox18.Controls.Add(Me.Label35)
        Me.GroupBox18.Controls.Add(Me.FontRagioneSociale)
        Me.GroupBox18.Controls.Add(Me.DimensioneCarattereRagioneSocialeInStampa)
        Me.GroupBox18.Controls.Add(Me.RagioneSocialeInCorsivo)
        Me.GroupBox18.Controls.Add(Me.Label28)
        Me.GroupBox18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox18.Location = New System.Drawing.Point(3, 28)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(410, 61)
        Me.GroupBox18.TabIndex = 215
        Me.GroupBox18.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.DimGray
        Me.Label29.Location = New System.Drawing.Point(332, 38)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(43, 14)
        Me.Label29.TabIndex = 224
        Me.Label29.Text = "Colore:"
        '
        'ColoreRagioneSociale
        '
        Me.ColoreRagioneSociale.BackColor = System.Drawing.Color.Black
        Me.ColoreRagioneSociale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColoreRagioneSociale.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ColoreRagioneSociale.Location = New System.Drawing.Point(375, 33)
        Me.ColoreRagioneSociale.Name = "ColoreRagioneSociale"
        Me.ColoreRagioneSociale.Size = New System.Drawing.Size(30, 24)
        Me.ColoreRagioneSociale.TabIndex = 223
        Me.ColoreRagioneSociale.TabStop = False
        Me.ColoreRagioneSociale.UseVisualStyleBackColor = False
        '
        'RagioneSocialeGrassetto
        '
        Me.RagioneSocialeGrassetto.AutoSize = True
        Me.RagioneSocialeGrassetto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RagioneSocialeGrassetto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RagioneSocialeGrassetto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeGrassetto.ForeColor = System.Drawing.Color.DimGray
        Me.RagioneSocialeGrassetto.Location = New System.Drawing.Point(176, 37)
        Me.RagioneSocialeGrassetto.Name = "RagioneSocialeGrassetto"
        Me.RagioneSocialeGrassetto.Size = New System.Drawing.Size(74, 18)
        Me.RagioneSocialeGrassetto.TabIndex = 219
        Me.RagioneSocialeGrassetto.TabStop = False
        Me.RagioneSocialeGrassetto.Text = "Grassetto"
        Me.RagioneSocialeGrassetto.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(58, 13)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(55, 14)
        Me.Label35.TabIndex = 218
        Me.Label35.Text = "Carattere:"
        '
        'FontRagioneSociale
        '
        Me.FontRagioneSociale.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FontRagioneSociale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FontRagioneSociale.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontRagioneSociale.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontRagioneSociale.FormattingEnabled = True
        Me.FontRagioneSociale.Location = New System.Drawing.Point(113, 10)
        Me.FontRagioneSociale.Name = "FontRagioneSociale"
        Me.FontRagioneSociale.Size = New System.Drawing.Size(292, 22)
        Me.FontRagioneSociale.TabIndex = 215
        Me.FontRagioneSociale.TabStop = False
        '
        'DimensioneCarattereRagioneSocialeInStampa
        '
        Me.DimensioneCarattereRagioneSocialeInStampa.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DimensioneCarattereRagioneSocialeInStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DimensioneCarattereRagioneSocialeInStampa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DimensioneCarattereRagioneSocialeInStampa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DimensioneCarattereRagioneSocialeInStampa.FormattingEnabled = True
        Me.DimensioneCarattereRagioneSocialeInStampa.Items.AddRange(New Object() {"10", "12", "14", "16", "18", "20", "24"})
        Me.DimensioneCarattereRagioneSocialeInStampa.Location = New System.Drawing.Point(113, 34)
        Me.DimensioneCarattereRagioneSocialeInStampa.Name = "DimensioneCarattereRagioneSocialeInStampa"
        Me.DimensioneCarattereRagioneSocialeInStampa.Size = New System.Drawing.Size(55, 22)
        Me.DimensioneCarattereRagioneSocialeInStampa.TabIndex = 214
        Me.DimensioneCarattereRagioneSocialeInStampa.TabStop = False
        '
        'RagioneSocialeInCorsivo
        '
        Me.RagioneSocialeInCorsivo.AutoSize = True
        Me.RagioneSocialeInCorsivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RagioneSocialeInCorsivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RagioneSocialeInCorsivo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RagioneSocialeInCorsivo.ForeColor = System.Drawing.Color.DimGray
        Me.RagioneSocialeInCorsivo.Location = New System.Drawing.Point(254, 37)
        Me.RagioneSocialeInCorsivo.Name = "RagioneSocialeInCorsivo"
        Me.RagioneSocialeInCorsivo.Size = New System.Drawing.Size(63, 18)
        Me.RagioneSocialeInCorsivo.TabIndex = 216
        Me.RagioneSocialeInCorsivo.TabStop = False
        Me.RagioneSocialeInCorsivo.Text = "Corsivo"
        Me.RagioneSocialeInCorsivo.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.DimGray
        Me.Label28.Location = New System.Drawing.Point(48, 38)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(65, 14)
        Me.Label28.TabIndex = 215
        Me.Label28.Text = "Dimensione:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.CodiceUfficio)
        Me.Panel2.Controls.Add(Me.Label83)
        Me.Panel2.Controls.Add(Me.PEC)
        Me.Panel2.Controls.Add(Me.IT)
        Me.Panel2.Controls.Add(Me.Indirizzo)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Comune)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Cap)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Provincia)
        Me.Panel2.Controls.Add(Me.Nazione)
        Me.Panel2.Controls.Add(Me.PIva)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Riga3)
        Me.Panel2.Controls.Add(Me.CodiceFiscale)
        Me.Panel2.Controls.Add(Me.Riga2)
        Me.Panel2.Controls.Add(Me.Riga1)
        Me.Panel2.Controls.Add(Me.GroupBox15)
        Me.Panel2.Location = New System.Drawing.Point(6, 140)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(418, 244)
        Me.Panel2.TabIndex = 218
        '
        'CodiceUfficio
        '
        Me.CodiceUfficio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceUfficio.Location = New System.Drawing.Point(326, 92)
        Me.CodiceUfficio.MaxLength = 7
        Me.CodiceUfficio.Name = "CodiceUfficio"
        Me.CodiceUfficio.Size = New System.Drawing.Size(86, 21)
        Me.CodiceUfficio.TabIndex = 9
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label83.Location = New System.Drawing.Point(5, 95)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(108, 15)
        Me.Label83.TabIndex = 219
        Me.Label83.Text = "PEC / Cod. destin.:"
        '
        'PEC
        '
        Me.PEC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PEC.Location = New System.Drawing.Point(115, 92)
        Me.PEC.MaxLength = 255
        Me.PEC.Name = "PEC"
        Me.PEC.Size = New System.Drawing.Size(210, 21)
        Me.PEC.TabIndex = 8
        '
        'IT
        '
        Me.IT.AutoSize = True
        Me.IT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IT.ForeColor = System.Drawing.SystemColors.GrayText
        Me.IT.Location = New System.Drawing.Point(115, 49)
        Me.IT.Name = "IT"
        Me.IT.Size = New System.Drawing.Size(36, 19)
        Me.IT.TabIndex = 217
        Me.IT.TabStop = False
        Me.IT.Text = "IT"
        Me.IT.UseVisualStyleBackColor = True
        '
        'Indirizzo
        '
        Me.Indirizzo.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Indirizzo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indirizzo.Location = New System.Drawing.Point(115, 4)
        Me.Indirizzo.MaxLength = 255
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Size = New System.Drawing.Size(297, 21)
        Me.Indirizzo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(56, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Indirizzo:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(65, 117)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(49, 15)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Altro... :"
        '
        'Comune
        '
        Me.Comune.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Comune.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comune.Location = New System.Drawing.Point(167, 26)
        Me.Comune.MaxLength = 255
        Me.Comune.Name = "Comune"
        Me.Comune.Size = New System.Drawing.Size(210, 21)
        Me.Comune.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(1, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Cap / Comune / Pr.:"
        '
        'Cap
        '
        Me.Cap.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Cap.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cap.Location = New System.Drawing.Point(115, 26)
        Me.Cap.MaxLength = 255
        Me.Cap.Name = "Cap"
        Me.Cap.Size = New System.Drawing.Size(51, 21)
        Me.Cap.TabIndex = 2
        Me.Cap.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(58, 73)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 15)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "Nazione:"
        '
        'Provincia
        '
        Me.Provincia.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Provincia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Provincia.Location = New System.Drawing.Point(379, 26)
        Me.Provincia.MaxLength = 2
        Me.Provincia.Name = "Provincia"
        Me.Provincia.Size = New System.Drawing.Size(33, 21)
        Me.Provincia.TabIndex = 4
        Me.Provincia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Nazione
        '
        Me.Nazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nazione.Location = New System.Drawing.Point(115, 70)
        Me.Nazione.MaxLength = 255
        Me.Nazione.Name = "Nazione"
        Me.Nazione.Size = New System.Drawing.Size(297, 21)
        Me.Nazione.TabIndex = 7
        '
        'PIva
        '
        Me.PIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.PIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PIva.Location = New System.Drawing.Point(151, 48)
        Me.PIva.MaxLength = 255
        Me.PIva.Name = "PIva"
        Me.PIva.Size = New System.Drawing.Size(109, 21)
        Me.PIva.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(47, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 15)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "P.Iva / C. F.:"
        '
        'Riga3
        '
        Me.Riga3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga3.Location = New System.Drawing.Point(115, 158)
        Me.Riga3.MaxLength = 255
        Me.Riga3.Name = "Riga3"
        Me.Riga3.Size = New System.Drawing.Size(297, 21)
        Me.Riga3.TabIndex = 12
        '
        'CodiceFiscale
        '
        Me.CodiceFiscale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceFiscale.Location = New System.Drawing.Point(261, 48)
        Me.CodiceFiscale.MaxLength = 255
        Me.CodiceFiscale.Name = "CodiceFiscale"
        Me.CodiceFiscale.Size = New System.Drawing.Size(151, 21)
        Me.CodiceFiscale.TabIndex = 6
        '
        'Riga2
        '
        Me.Riga2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga2.Location = New System.Drawing.Point(115, 136)
        Me.Riga2.MaxLength = 255
        Me.Riga2.Name = "Riga2"
        Me.Riga2.Size = New System.Drawing.Size(297, 21)
        Me.Riga2.TabIndex = 11
        '
        'Riga1
        '
        Me.Riga1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga1.Location = New System.Drawing.Point(115, 114)
        Me.Riga1.MaxLength = 255
        Me.Riga1.Name = "Riga1"
        Me.Riga1.Size = New System.Drawing.Size(297, 21)
        Me.Riga1.TabIndex = 10
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label34)
        Me.GroupBox15.Controls.Add(Me.ColoreRighe)
        Me.GroupBox15.Controls.Add(Me.RigheGrassetto)
        Me.GroupBox15.Controls.Add(Me.Label36)
        Me.GroupBox15.Controls.Add(Me.FontRighe)
        Me.GroupBox15.Controls.Add(Me.DimensioneCarattereRigheInStampa)
        Me.GroupBox15.Controls.Add(Me.RigheInCorsivo)
        Me.GroupBox15.Controls.Add(Me.Label38)
        Me.GroupBox15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox15.Location = New System.Drawing.Point(3, 178)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(410, 61)
        Me.GroupBox15.TabIndex = 216
        Me.GroupBox15.TabStop = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(332, 38)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(43, 14)
        Me.Label34.TabIndex = 226
        Me.Label34.Text = "Colore:"
        '
        'ColoreRighe
        '
        Me.ColoreRighe.BackColor = System.Drawing.Color.Black
        Me.ColoreRighe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ColoreRighe.ForeColor = System.Drawing.SystemColors.InfoText
        Me.ColoreRighe.Location = New System.Drawing.Point(375, 33)
        Me.ColoreRighe.Name = "ColoreRighe"
        Me.ColoreRighe.Size = New System.Drawing.Size(30, 24)
        Me.ColoreRighe.TabIndex = 225
        Me.ColoreRighe.TabStop = False
        Me.ColoreRighe.UseVisualStyleBackColor = False
        '
        'RigheGrassetto
        '
        Me.RigheGrassetto.AutoSize = True
        Me.RigheGrassetto.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RigheGrassetto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RigheGrassetto.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RigheGrassetto.ForeColor = System.Drawing.Color.DimGray
        Me.RigheGrassetto.Location = New System.Drawing.Point(178, 37)
        Me.RigheGrassetto.Name = "RigheGrassetto"
        Me.RigheGrassetto.Size = New System.Drawing.Size(74, 18)
        Me.RigheGrassetto.TabIndex = 219
        Me.RigheGrassetto.TabStop = False
        Me.RigheGrassetto.Text = "Grassetto"
        Me.RigheGrassetto.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Location = New System.Drawing.Point(58, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(55, 14)
        Me.Label36.TabIndex = 218
        Me.Label36.Text = "Carattere:"
        '
        'FontRighe
        '
        Me.FontRighe.BackColor = System.Drawing.Color.WhiteSmoke
        Me.FontRighe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FontRighe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontRighe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontRighe.FormattingEnabled = True
        Me.FontRighe.Location = New System.Drawing.Point(113, 10)
        Me.FontRighe.Name = "FontRighe"
        Me.FontRighe.Size = New System.Drawing.Size(292, 22)
        Me.FontRighe.TabIndex = 215
        Me.FontRighe.TabStop = False
        '
        'DimensioneCarattereRigheInStampa
        '
        Me.DimensioneCarattereRigheInStampa.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DimensioneCarattereRigheInStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DimensioneCarattereRigheInStampa.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DimensioneCarattereRigheInStampa.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DimensioneCarattereRigheInStampa.FormattingEnabled = True
        Me.DimensioneCarattereRigheInStampa.Items.AddRange(New Object() {"8", "9", "10", "12"})
        Me.DimensioneCarattereRigheInStampa.Location = New System.Drawing.Point(113, 34)
        Me.DimensioneCarattereRigheInStampa.Name = "DimensioneCarattereRigheInStampa"
        Me.DimensioneCarattereRigheInStampa.Size = New System.Drawing.Size(55, 22)
        Me.DimensioneCarattereRigheInStampa.TabIndex = 214
        Me.DimensioneCarattereRigheInStampa.TabStop = False
        '
        'RigheInCorsivo
        '
        Me.RigheInCorsivo.AutoSize = True
        Me.RigheInCorsivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RigheInCorsivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RigheInCorsivo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RigheInCorsivo.ForeColor = System.Drawing.Color.DimGray
        Me.RigheInCorsivo.Location = New System.Drawing.Point(258, 37)
        Me.RigheInCorsivo.Name = "RigheInCorsivo"
        Me.RigheInCorsivo.Size = New System.Drawing.Size(63, 18)
        Me.RigheInCorsivo.TabIndex = 216
        Me.RigheInCorsivo.TabStop = False
        Me.RigheInCorsivo.Text = "Corsivo"
        Me.RigheInCorsivo.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.DimGray
        Me.Label38.Location = New System.Drawing.Point(48, 38)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(65, 14)
        Me.Label38.TabIndex = 215
        Me.Label38.Text = "Dimensione:"
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.LogoFull)
        Me.GroupBox45.Controls.Add(Me.LogoStandard)
        Me.GroupBox45.Controls.Add(Me.Label96)
        Me.GroupBox45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox45.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GroupBox45.Location = New System.Drawing.Point(764, 297)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(214, 69)
        Me.GroupBox45.TabIndex = 223
        Me.GroupBox45.TabStop = False
        '
        'LogoFull
        '
        Me.LogoFull.AutoSize = True
        Me.LogoFull.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LogoFull.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoFull.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogoFull.Location = New System.Drawing.Point(66, 45)
        Me.LogoFull.Name = "LogoFull"
        Me.LogoFull.Size = New System.Drawing.Size(139, 19)
        Me.LogoFull.TabIndex = 151
        Me.LogoFull.Text = "Full (proporzioni 5:1)"
        Me.LogoFull.UseVisualStyleBackColor = True
        '
        'LogoStandard
        '
        Me.LogoStandard.AutoSize = True
        Me.LogoStandard.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LogoStandard.Checked = True
        Me.LogoStandard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoStandard.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LogoStandard.Location = New System.Drawing.Point(36, 27)
        Me.LogoStandard.Name = "LogoStandard"
        Me.LogoStandard.Size = New System.Drawing.Size(169, 19)
        Me.LogoStandard.TabIndex = 150
        Me.LogoStandard.TabStop = True
        Me.LogoStandard.Text = "Standard (proporzioni 4:3)"
        Me.LogoStandard.UseVisualStyleBackColor = True
        '
        'Label96
        '
        Me.Label96.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label96.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label96.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.Color.Gray
        Me.Label96.Location = New System.Drawing.Point(3, 9)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(208, 16)
        Me.Label96.TabIndex = 149
        Me.Label96.Text = "Tipo Immagine"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.VisualizzaImmagineFinePaginaInDocumenti)
        Me.GroupBox23.Controls.Add(Me.VisualizzaLineaInStampa)
        Me.GroupBox23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.ForeColor = System.Drawing.SystemColors.GrayText
        Me.GroupBox23.Location = New System.Drawing.Point(442, 362)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(536, 33)
        Me.GroupBox23.TabIndex = 222
        Me.GroupBox23.TabStop = False
        '
        'VisualizzaImmagineFinePaginaInDocumenti
        '
        Me.VisualizzaImmagineFinePaginaInDocumenti.AutoSize = True
        Me.VisualizzaImmagineFinePaginaInDocumenti.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VisualizzaImmagineFinePaginaInDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaImmagineFinePaginaInDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaImmagineFinePaginaInDocumenti.ForeColor = System.Drawing.Color.DimGray
        Me.VisualizzaImmagineFinePaginaInDocumenti.Location = New System.Drawing.Point(89, 10)
        Me.VisualizzaImmagineFinePaginaInDocumenti.Name = "VisualizzaImmagineFinePaginaInDocumenti"
        Me.VisualizzaImmagineFinePaginaInDocumenti.Size = New System.Drawing.Size(223, 19)
        Me.VisualizzaImmagineFinePaginaInDocumenti.TabIndex = 15
        Me.VisualizzaImmagineFinePaginaInDocumenti.TabStop = False
        Me.VisualizzaImmagineFinePaginaInDocumenti.Text = "Immagine fine pagina in Documenti"
        Me.VisualizzaImmagineFinePaginaInDocumenti.UseVisualStyleBackColor = True
        '
        'VisualizzaLineaInStampa
        '
        Me.VisualizzaLineaInStampa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisualizzaLineaInStampa.AutoSize = True
        Me.VisualizzaLineaInStampa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VisualizzaLineaInStampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaLineaInStampa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaLineaInStampa.ForeColor = System.Drawing.Color.DimGray
        Me.VisualizzaLineaInStampa.Location = New System.Drawing.Point(419, 10)
        Me.VisualizzaLineaInStampa.Name = "VisualizzaLineaInStampa"
        Me.VisualizzaLineaInStampa.Size = New System.Drawing.Size(109, 19)
        Me.VisualizzaLineaInStampa.TabIndex = 215
        Me.VisualizzaLineaInStampa.TabStop = False
        Me.VisualizzaLineaInStampa.Text = "Linea divisione"
        Me.VisualizzaLineaInStampa.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.LogoAziendaFull)
        Me.GroupBox20.Controls.Add(Me.LogoAzienda)
        Me.GroupBox20.Controls.Add(Me.LineaIntestazione)
        Me.GroupBox20.Controls.Add(Me.EsempioRagioneSociale)
        Me.GroupBox20.Controls.Add(Me.EsempioRighe)
        Me.GroupBox20.Controls.Add(Me.PictureBox2)
        Me.GroupBox20.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox20.Location = New System.Drawing.Point(6, 396)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(972, 206)
        Me.GroupBox20.TabIndex = 223
        Me.GroupBox20.TabStop = False
        '
        'LogoAziendaFull
        '
        Me.LogoAziendaFull.BackColor = System.Drawing.Color.White
        Me.LogoAziendaFull.Location = New System.Drawing.Point(33, 32)
        Me.LogoAziendaFull.Name = "LogoAziendaFull"
        Me.LogoAziendaFull.Size = New System.Drawing.Size(750, 150)
        Me.LogoAziendaFull.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoAziendaFull.TabIndex = 226
        Me.LogoAziendaFull.TabStop = False
        Me.LogoAziendaFull.Visible = False
        '
        'LogoAzienda
        '
        Me.LogoAzienda.BackColor = System.Drawing.Color.White
        Me.LogoAzienda.Location = New System.Drawing.Point(30, 32)
        Me.LogoAzienda.Name = "LogoAzienda"
        Me.LogoAzienda.Size = New System.Drawing.Size(200, 150)
        Me.LogoAzienda.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoAzienda.TabIndex = 2
        Me.LogoAzienda.TabStop = False
        '
        'LineaIntestazione
        '
        Me.LineaIntestazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LineaIntestazione.Location = New System.Drawing.Point(239, 67)
        Me.LineaIntestazione.Name = "LineaIntestazione"
        Me.LineaIntestazione.Size = New System.Drawing.Size(530, 3)
        Me.LineaIntestazione.TabIndex = 210
        '
        'EsempioRagioneSociale
        '
        Me.EsempioRagioneSociale.AutoSize = True
        Me.EsempioRagioneSociale.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsempioRagioneSociale.ForeColor = System.Drawing.Color.Black
        Me.EsempioRagioneSociale.Location = New System.Drawing.Point(236, 33)
        Me.EsempioRagioneSociale.MaximumSize = New System.Drawing.Size(530, 0)
        Me.EsempioRagioneSociale.Name = "EsempioRagioneSociale"
        Me.EsempioRagioneSociale.Size = New System.Drawing.Size(81, 14)
        Me.EsempioRagioneSociale.TabIndex = 224
        Me.EsempioRagioneSociale.Text = "RagioneSociale"
        '
        'EsempioRighe
        '
        Me.EsempioRighe.AutoSize = True
        Me.EsempioRighe.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsempioRighe.ForeColor = System.Drawing.Color.Black
        Me.EsempioRighe.Location = New System.Drawing.Point(236, 76)
        Me.EsempioRighe.MaximumSize = New System.Drawing.Size(510, 0)
        Me.EsempioRighe.Name = "EsempioRighe"
        Me.EsempioRighe.Size = New System.Drawing.Size(47, 14)
        Me.EsempioRighe.TabIndex = 222
        Me.EsempioRighe.Text = "Indirizzo"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(11, 18)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(798, 175)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 225
        Me.PictureBox2.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.PercorsoImmagineFull)
        Me.GroupBox13.Controls.Add(Me.Label97)
        Me.GroupBox13.Controls.Add(Me.CancellaImmagineFull)
        Me.GroupBox13.Controls.Add(Me.SelezionaImmagineFull)
        Me.GroupBox13.Controls.Add(Me.Label98)
        Me.GroupBox13.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox13.Location = New System.Drawing.Point(442, 69)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(536, 72)
        Me.GroupBox13.TabIndex = 256
        Me.GroupBox13.TabStop = False
        '
        'PercorsoImmagineFull
        '
        Me.PercorsoImmagineFull.Location = New System.Drawing.Point(358, 37)
        Me.PercorsoImmagineFull.Name = "PercorsoImmagineFull"
        Me.PercorsoImmagineFull.Size = New System.Drawing.Size(100, 21)
        Me.PercorsoImmagineFull.TabIndex = 8
        Me.PercorsoImmagineFull.Visible = False
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label97.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.Gray
        Me.Label97.Location = New System.Drawing.Point(156, 10)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(375, 16)
        Me.Label97.TabIndex = 14
        Me.Label97.Text = "Proporzioni: 5:1 (min. 3840 x 768 pixel) Tipo immagine: *.jpg / *.bmp / *.png"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CancellaImmagineFull
        '
        Me.CancellaImmagineFull.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaImmagineFull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaImmagineFull.Image = CType(resources.GetObject("CancellaImmagineFull.Image"), System.Drawing.Image)
        Me.CancellaImmagineFull.Location = New System.Drawing.Point(485, 28)
        Me.CancellaImmagineFull.Name = "CancellaImmagineFull"
        Me.CancellaImmagineFull.Size = New System.Drawing.Size(47, 39)
        Me.CancellaImmagineFull.TabIndex = 1
        Me.CancellaImmagineFull.TabStop = False
        Me.CancellaImmagineFull.UseVisualStyleBackColor = True
        '
        'SelezionaImmagineFull
        '
        Me.SelezionaImmagineFull.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaImmagineFull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelezionaImmagineFull.Image = CType(resources.GetObject("SelezionaImmagineFull.Image"), System.Drawing.Image)
        Me.SelezionaImmagineFull.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaImmagineFull.Location = New System.Drawing.Point(4, 28)
        Me.SelezionaImmagineFull.Name = "SelezionaImmagineFull"
        Me.SelezionaImmagineFull.Size = New System.Drawing.Size(481, 39)
        Me.SelezionaImmagineFull.TabIndex = 0
        Me.SelezionaImmagineFull.TabStop = False
        Me.SelezionaImmagineFull.Text = "Seleziona Immagine"
        Me.SelezionaImmagineFull.UseVisualStyleBackColor = True
        '
        'Label98
        '
        Me.Label98.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label98.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.Gray
        Me.Label98.Location = New System.Drawing.Point(3, 10)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(529, 16)
        Me.Label98.TabIndex = 149
        Me.Label98.Text = "Logo Full"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(984, 605)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Parametri"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPageGestioneAssistenza)
        Me.TabControl2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(3, 6)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(978, 596)
        Me.TabControl2.TabIndex = 20
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.AbilitaGestioneEnasarco)
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Controls.Add(Me.GroupBox14)
        Me.TabPage2.Controls.Add(Me.GroupBox31)
        Me.TabPage2.Controls.Add(Me.GroupBox41)
        Me.TabPage2.Controls.Add(Me.GroupBox25)
        Me.TabPage2.Controls.Add(Me.GroupBox33)
        Me.TabPage2.Controls.Add(Me.GroupBoxEnasarco)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(970, 568)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Documenti"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'AbilitaGestioneEnasarco
        '
        Me.AbilitaGestioneEnasarco.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AbilitaGestioneEnasarco.AutoSize = True
        Me.AbilitaGestioneEnasarco.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.AbilitaGestioneEnasarco.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.AbilitaGestioneEnasarco.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaGestioneEnasarco.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaGestioneEnasarco.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AbilitaGestioneEnasarco.Location = New System.Drawing.Point(787, 481)
        Me.AbilitaGestioneEnasarco.Name = "AbilitaGestioneEnasarco"
        Me.AbilitaGestioneEnasarco.Size = New System.Drawing.Size(170, 19)
        Me.AbilitaGestioneEnasarco.TabIndex = 18
        Me.AbilitaGestioneEnasarco.Text = "Abilita gestione Enasarco"
        Me.AbilitaGestioneEnasarco.UseVisualStyleBackColor = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label91)
        Me.GroupBox12.Controls.Add(Me.Label90)
        Me.GroupBox12.Controls.Add(Me.Label86)
        Me.GroupBox12.Controls.Add(Me.Label40)
        Me.GroupBox12.Controls.Add(Me.Label87)
        Me.GroupBox12.Controls.Add(Me.Label42)
        Me.GroupBox12.Controls.Add(Me.Label88)
        Me.GroupBox12.Controls.Add(Me.DecimaliValuta)
        Me.GroupBox12.Controls.Add(Me.DecimaliQtaIngresso)
        Me.GroupBox12.Controls.Add(Me.Label21)
        Me.GroupBox12.Controls.Add(Me.Label89)
        Me.GroupBox12.Controls.Add(Me.Label20)
        Me.GroupBox12.Controls.Add(Me.DecimaliPrezzoIngresso)
        Me.GroupBox12.Controls.Add(Me.Label19)
        Me.GroupBox12.Controls.Add(Me.DecimaliQta)
        Me.GroupBox12.Controls.Add(Me.Label17)
        Me.GroupBox12.Controls.Add(Me.DecimaliPrezzo)
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.GroupBox12.Location = New System.Drawing.Point(3, -1)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(248, 165)
        Me.GroupBox12.TabIndex = 8
        Me.GroupBox12.TabStop = False
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label91.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label91.ForeColor = System.Drawing.Color.Gray
        Me.Label91.Location = New System.Drawing.Point(3, 98)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(241, 15)
        Me.Label91.TabIndex = 235
        Me.Label91.Text = "Documenti in Entrata"
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label90.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.Color.Gray
        Me.Label90.Location = New System.Drawing.Point(3, 10)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(241, 15)
        Me.Label90.TabIndex = 234
        Me.Label90.Text = "Generale"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label86.Location = New System.Drawing.Point(173, 141)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(59, 15)
        Me.Label86.TabIndex = 15
        Me.Label86.Text = "(da 0 a 6)"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(173, 32)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(59, 15)
        Me.Label40.TabIndex = 18
        Me.Label40.Text = "(da 0 a 6)"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label87.Location = New System.Drawing.Point(173, 119)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(59, 15)
        Me.Label87.TabIndex = 14
        Me.Label87.Text = "(da 0 a 6)"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(16, 32)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(114, 15)
        Me.Label42.TabIndex = 17
        Me.Label42.Text = "Decimali su Valuta:"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(6, 141)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(125, 15)
        Me.Label88.TabIndex = 13
        Me.Label88.Text = "Decimali su Quantità:"
        '
        'DecimaliValuta
        '
        Me.DecimaliValuta.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DecimaliValuta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimaliValuta.Location = New System.Drawing.Point(136, 29)
        Me.DecimaliValuta.MaxLength = 50
        Me.DecimaliValuta.Name = "DecimaliValuta"
        Me.DecimaliValuta.Size = New System.Drawing.Size(31, 21)
        Me.DecimaliValuta.TabIndex = 16
        Me.DecimaliValuta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DecimaliQtaIngresso
        '
        Me.DecimaliQtaIngresso.BackColor = System.Drawing.Color.White
        Me.DecimaliQtaIngresso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimaliQtaIngresso.Location = New System.Drawing.Point(136, 138)
        Me.DecimaliQtaIngresso.MaxLength = 50
        Me.DecimaliQtaIngresso.Name = "DecimaliQtaIngresso"
        Me.DecimaliQtaIngresso.Size = New System.Drawing.Size(31, 21)
        Me.DecimaliQtaIngresso.TabIndex = 12
        Me.DecimaliQtaIngresso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(173, 76)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 15)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "(da 0 a 6)"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label89.Location = New System.Drawing.Point(13, 119)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(118, 15)
        Me.Label89.TabIndex = 11
        Me.Label89.Text = "Decimali sul Prezzo:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(173, 54)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 15)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "(da 0 a 6)"
        '
        'DecimaliPrezzoIngresso
        '
        Me.DecimaliPrezzoIngresso.BackColor = System.Drawing.Color.White
        Me.DecimaliPrezzoIngresso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimaliPrezzoIngresso.Location = New System.Drawing.Point(136, 116)
        Me.DecimaliPrezzoIngresso.MaxLength = 50
        Me.DecimaliPrezzoIngresso.Name = "DecimaliPrezzoIngresso"
        Me.DecimaliPrezzoIngresso.Size = New System.Drawing.Size(31, 21)
        Me.DecimaliPrezzoIngresso.TabIndex = 10
        Me.DecimaliPrezzoIngresso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(3, 76)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(127, 15)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Decimali su Quantità:"
        '
        'DecimaliQta
        '
        Me.DecimaliQta.BackColor = System.Drawing.Color.White
        Me.DecimaliQta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DecimaliQta.Location = New System.Drawing.Point(136, 73)
        Me.DecimaliQta.MaxLength = 50
        Me.DecimaliQta.Name = "DecimaliQta"
        Me.DecimaliQta.Size = New System.Drawing.Size(31, 21)
        Me.DecimaliQta.TabIndex = 12
        Me.DecimaliQta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(9, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(121, 15)
        Me.Label17.TabIndex = 11
    End Sub

End Class
