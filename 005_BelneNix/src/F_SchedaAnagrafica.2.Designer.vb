Partial Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_SchedaAnagrafica))
        '
        'PredefinitoEmail1
        '
        Me.PredefinitoEmail1.AutoSize = True
        Me.PredefinitoEmail1.Checked = True
        Me.PredefinitoEmail1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoEmail1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoEmail1.Location = New System.Drawing.Point(5, 8)
        Me.PredefinitoEmail1.Name = "PredefinitoEmail1"
        Me.PredefinitoEmail1.Size = New System.Drawing.Size(64, 19)
        Me.PredefinitoEmail1.TabIndex = 30
        Me.PredefinitoEmail1.TabStop = True
        Me.PredefinitoEmail1.Text = "Predef."
        Me.PredefinitoEmail1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(48, 205)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 15)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Sito Web:"
        '
        'SitoWeb2
        '
        Me.SitoWeb2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SitoWeb2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SitoWeb2.Location = New System.Drawing.Point(109, 202)
        Me.SitoWeb2.MaxLength = 255
        Me.SitoWeb2.Name = "SitoWeb2"
        Me.SitoWeb2.Size = New System.Drawing.Size(253, 21)
        Me.SitoWeb2.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(48, 182)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 15)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Sito Web:"
        '
        'SitoWeb1
        '
        Me.SitoWeb1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SitoWeb1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SitoWeb1.Location = New System.Drawing.Point(109, 179)
        Me.SitoWeb1.MaxLength = 255
        Me.SitoWeb1.Name = "SitoWeb1"
        Me.SitoWeb1.Size = New System.Drawing.Size(253, 21)
        Me.SitoWeb1.TabIndex = 8
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(65, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(42, 15)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Email:"
        '
        'Email2
        '
        Me.Email2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email2.Location = New System.Drawing.Point(109, 157)
        Me.Email2.MaxLength = 255
        Me.Email2.Name = "Email2"
        Me.Email2.Size = New System.Drawing.Size(253, 21)
        Me.Email2.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(65, 138)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 15)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Email:"
        '
        'Email1
        '
        Me.Email1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Email1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Email1.Location = New System.Drawing.Point(109, 135)
        Me.Email1.MaxLength = 255
        Me.Email1.Name = "Email1"
        Me.Email1.Size = New System.Drawing.Size(253, 21)
        Me.Email1.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(10, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 15)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Cellulare Ufficio:"
        '
        'CellulareUfficio
        '
        Me.CellulareUfficio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CellulareUfficio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CellulareUfficio.Location = New System.Drawing.Point(109, 91)
        Me.CellulareUfficio.MaxLength = 255
        Me.CellulareUfficio.Name = "CellulareUfficio"
        Me.CellulareUfficio.Size = New System.Drawing.Size(371, 21)
        Me.CellulareUfficio.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 15)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Cellulare Pers.:"
        '
        'CellularePrivato
        '
        Me.CellularePrivato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CellularePrivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CellularePrivato.Location = New System.Drawing.Point(109, 69)
        Me.CellularePrivato.MaxLength = 255
        Me.CellularePrivato.Name = "CellularePrivato"
        Me.CellularePrivato.Size = New System.Drawing.Size(371, 21)
        Me.CellularePrivato.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 15)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Telefono Ufficio:"
        '
        'TelefonoUfficio
        '
        Me.TelefonoUfficio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TelefonoUfficio.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelefonoUfficio.Location = New System.Drawing.Point(109, 47)
        Me.TelefonoUfficio.MaxLength = 255
        Me.TelefonoUfficio.Name = "TelefonoUfficio"
        Me.TelefonoUfficio.Size = New System.Drawing.Size(371, 21)
        Me.TelefonoUfficio.TabIndex = 2
        '
        'RiferimentoPersona
        '
        Me.RiferimentoPersona.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RiferimentoPersona.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoPersona.Location = New System.Drawing.Point(109, 3)
        Me.RiferimentoPersona.MaxLength = 255
        Me.RiferimentoPersona.Name = "RiferimentoPersona"
        Me.RiferimentoPersona.Size = New System.Drawing.Size(371, 21)
        Me.RiferimentoPersona.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Telefono Casa:"
        '
        'TelefonoCasa
        '
        Me.TelefonoCasa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TelefonoCasa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TelefonoCasa.Location = New System.Drawing.Point(109, 25)
        Me.TelefonoCasa.MaxLength = 255
        Me.TelefonoCasa.Name = "TelefonoCasa"
        Me.TelefonoCasa.Size = New System.Drawing.Size(371, 21)
        Me.TelefonoCasa.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(29, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 15)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Rif. Persona:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.PredefinitoSitoWeb2)
        Me.GroupBox5.Controls.Add(Me.PredefinitoSitoWeb1)
        Me.GroupBox5.Location = New System.Drawing.Point(406, 172)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(74, 51)
        Me.GroupBox5.TabIndex = 103
        Me.GroupBox5.TabStop = False
        '
        'PredefinitoSitoWeb2
        '
        Me.PredefinitoSitoWeb2.AutoSize = True
        Me.PredefinitoSitoWeb2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoSitoWeb2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoSitoWeb2.Location = New System.Drawing.Point(5, 29)
        Me.PredefinitoSitoWeb2.Name = "PredefinitoSitoWeb2"
        Me.PredefinitoSitoWeb2.Size = New System.Drawing.Size(64, 19)
        Me.PredefinitoSitoWeb2.TabIndex = 31
        Me.PredefinitoSitoWeb2.Text = "Predef."
        Me.PredefinitoSitoWeb2.UseVisualStyleBackColor = True
        '
        'PredefinitoSitoWeb1
        '
        Me.PredefinitoSitoWeb1.AutoSize = True
        Me.PredefinitoSitoWeb1.Checked = True
        Me.PredefinitoSitoWeb1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PredefinitoSitoWeb1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PredefinitoSitoWeb1.Location = New System.Drawing.Point(5, 8)
        Me.PredefinitoSitoWeb1.Name = "PredefinitoSitoWeb1"
        Me.PredefinitoSitoWeb1.Size = New System.Drawing.Size(64, 19)
        Me.PredefinitoSitoWeb1.TabIndex = 30
        Me.PredefinitoSitoWeb1.TabStop = True
        Me.PredefinitoSitoWeb1.Text = "Predef."
        Me.PredefinitoSitoWeb1.UseVisualStyleBackColor = True
        '
        'Attiva
        '
        Me.Attiva.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Attiva.Checked = True
        Me.Attiva.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Attiva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Attiva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Attiva.ForeColor = System.Drawing.Color.Green
        Me.Attiva.Location = New System.Drawing.Point(4, 9)
        Me.Attiva.Name = "Attiva"
        Me.Attiva.Size = New System.Drawing.Size(176, 19)
        Me.Attiva.TabIndex = 8
        Me.Attiva.TabStop = False
        Me.Attiva.Text = "Anagrafica Attiva"
        Me.Attiva.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Attiva.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(194, 427)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(488, 253)
        Me.TabControl1.TabIndex = 5
        Me.TabControl1.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.InviaEmail1)
        Me.TabPage1.Controls.Add(Me.RiferimentoPersona)
        Me.TabPage1.Controls.Add(Me.InviaEmail2)
        Me.TabPage1.Controls.Add(Me.VisitaWeb1)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.VisitaWeb2)
        Me.TabPage1.Controls.Add(Me.TelefonoCasa)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Fax)
        Me.TabPage1.Controls.Add(Me.TelefonoUfficio)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.CellularePrivato)
        Me.TabPage1.Controls.Add(Me.SitoWeb2)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.CellulareUfficio)
        Me.TabPage1.Controls.Add(Me.SitoWeb1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Email1)
        Me.TabPage1.Controls.Add(Me.Email2)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(480, 225)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Contatti"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.ConfiguraCampo9)
        Me.TabPage4.Controls.Add(Me.ConfiguraCampo8)
        Me.TabPage4.Controls.Add(Me.ConfiguraCampo7)
        Me.TabPage4.Controls.Add(Me.ConfiguraCampo6)
        Me.TabPage4.Controls.Add(Me.ConfiguraCampo5)
        Me.TabPage4.Controls.Add(Me.ConfiguraCampo4)
        Me.TabPage4.Controls.Add(Me.ConfiguraCampo3)
        Me.TabPage4.Controls.Add(Me.ConfiguraCampo2)
        Me.TabPage4.Controls.Add(Me.ConfiguraCampo1)
        Me.TabPage4.Controls.Add(Me.LabelCampo9)
        Me.TabPage4.Controls.Add(Me.Campo1)
        Me.TabPage4.Controls.Add(Me.LabelCampo8)
        Me.TabPage4.Controls.Add(Me.LabelCampo1)
        Me.TabPage4.Controls.Add(Me.LabelCampo7)
        Me.TabPage4.Controls.Add(Me.Campo2)
        Me.TabPage4.Controls.Add(Me.LabelCampo6)
        Me.TabPage4.Controls.Add(Me.Campo3)
        Me.TabPage4.Controls.Add(Me.LabelCampo5)
        Me.TabPage4.Controls.Add(Me.Campo4)
        Me.TabPage4.Controls.Add(Me.LabelCampo4)
        Me.TabPage4.Controls.Add(Me.Campo5)
        Me.TabPage4.Controls.Add(Me.LabelCampo3)
        Me.TabPage4.Controls.Add(Me.Campo6)
        Me.TabPage4.Controls.Add(Me.LabelCampo2)
        Me.TabPage4.Controls.Add(Me.Campo7)
        Me.TabPage4.Controls.Add(Me.Campo9)
        Me.TabPage4.Controls.Add(Me.Campo8)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(480, 225)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Varie"
        '
        'ConfiguraCampo9
        '
        Me.ConfiguraCampo9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraCampo9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraCampo9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraCampo9.Location = New System.Drawing.Point(453, 197)
        Me.ConfiguraCampo9.Name = "ConfiguraCampo9"
        Me.ConfiguraCampo9.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraCampo9.TabIndex = 294
        Me.ConfiguraCampo9.TabStop = False
        Me.ConfiguraCampo9.Text = "«"
        Me.ConfiguraCampo9.UseVisualStyleBackColor = True
        '
        'ConfiguraCampo8
        '
        Me.ConfiguraCampo8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraCampo8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraCampo8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraCampo8.Location = New System.Drawing.Point(453, 173)
        Me.ConfiguraCampo8.Name = "ConfiguraCampo8"
        Me.ConfiguraCampo8.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraCampo8.TabIndex = 293
        Me.ConfiguraCampo8.TabStop = False
        Me.ConfiguraCampo8.Text = "«"
        Me.ConfiguraCampo8.UseVisualStyleBackColor = True
        '
        'ConfiguraCampo7
        '
        Me.ConfiguraCampo7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraCampo7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraCampo7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraCampo7.Location = New System.Drawing.Point(453, 149)
        Me.ConfiguraCampo7.Name = "ConfiguraCampo7"
        Me.ConfiguraCampo7.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraCampo7.TabIndex = 292
        Me.ConfiguraCampo7.TabStop = False
        Me.ConfiguraCampo7.Text = "«"
        Me.ConfiguraCampo7.UseVisualStyleBackColor = True
        '
        'ConfiguraCampo6
        '
        Me.ConfiguraCampo6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraCampo6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraCampo6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraCampo6.Location = New System.Drawing.Point(453, 125)
        Me.ConfiguraCampo6.Name = "ConfiguraCampo6"
        Me.ConfiguraCampo6.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraCampo6.TabIndex = 291
        Me.ConfiguraCampo6.TabStop = False
        Me.ConfiguraCampo6.Text = "«"
        Me.ConfiguraCampo6.UseVisualStyleBackColor = True
        '
        'ConfiguraCampo5
        '
        Me.ConfiguraCampo5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraCampo5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraCampo5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraCampo5.Location = New System.Drawing.Point(453, 101)
        Me.ConfiguraCampo5.Name = "ConfiguraCampo5"
        Me.ConfiguraCampo5.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraCampo5.TabIndex = 290
        Me.ConfiguraCampo5.TabStop = False
        Me.ConfiguraCampo5.Text = "«"
        Me.ConfiguraCampo5.UseVisualStyleBackColor = True
        '
        'ConfiguraCampo4
        '
        Me.ConfiguraCampo4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraCampo4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraCampo4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraCampo4.Location = New System.Drawing.Point(453, 77)
        Me.ConfiguraCampo4.Name = "ConfiguraCampo4"
        Me.ConfiguraCampo4.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraCampo4.TabIndex = 289
        Me.ConfiguraCampo4.TabStop = False
        Me.ConfiguraCampo4.Text = "«"
        Me.ConfiguraCampo4.UseVisualStyleBackColor = True
        '
        'ConfiguraCampo3
        '
        Me.ConfiguraCampo3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraCampo3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraCampo3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraCampo3.Location = New System.Drawing.Point(453, 53)
        Me.ConfiguraCampo3.Name = "ConfiguraCampo3"
        Me.ConfiguraCampo3.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraCampo3.TabIndex = 288
        Me.ConfiguraCampo3.TabStop = False
        Me.ConfiguraCampo3.Text = "«"
        Me.ConfiguraCampo3.UseVisualStyleBackColor = True
        '
        'ConfiguraCampo2
        '
        Me.ConfiguraCampo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraCampo2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraCampo2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraCampo2.Location = New System.Drawing.Point(453, 29)
        Me.ConfiguraCampo2.Name = "ConfiguraCampo2"
        Me.ConfiguraCampo2.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraCampo2.TabIndex = 287
        Me.ConfiguraCampo2.TabStop = False
        Me.ConfiguraCampo2.Text = "«"
        Me.ConfiguraCampo2.UseVisualStyleBackColor = True
        '
        'ConfiguraCampo1
        '
        Me.ConfiguraCampo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraCampo1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraCampo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraCampo1.Location = New System.Drawing.Point(453, 5)
        Me.ConfiguraCampo1.Name = "ConfiguraCampo1"
        Me.ConfiguraCampo1.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraCampo1.TabIndex = 286
        Me.ConfiguraCampo1.TabStop = False
        Me.ConfiguraCampo1.Text = "«"
        Me.ConfiguraCampo1.UseVisualStyleBackColor = True
        '
        'LabelCampo9
        '
        Me.LabelCampo9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo9.Location = New System.Drawing.Point(-1, 202)
        Me.LabelCampo9.Name = "LabelCampo9"
        Me.LabelCampo9.Size = New System.Drawing.Size(107, 15)
        Me.LabelCampo9.TabIndex = 43
        Me.LabelCampo9.Text = "Campo 9:"
        Me.LabelCampo9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Campo1
        '
        Me.Campo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo1.FormattingEnabled = True
        Me.Campo1.IntegralHeight = False
        Me.Campo1.Location = New System.Drawing.Point(107, 6)
        Me.Campo1.MaxLength = 255
        Me.Campo1.Name = "Campo1"
        Me.Campo1.Size = New System.Drawing.Size(346, 23)
        Me.Campo1.TabIndex = 19
        '
        'LabelCampo8
        '
        Me.LabelCampo8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo8.Location = New System.Drawing.Point(-1, 178)
        Me.LabelCampo8.Name = "LabelCampo8"
        Me.LabelCampo8.Size = New System.Drawing.Size(107, 15)
        Me.LabelCampo8.TabIndex = 42
        Me.LabelCampo8.Text = "Campo 8:"
        Me.LabelCampo8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCampo1
        '
        Me.LabelCampo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo1.Location = New System.Drawing.Point(-1, 10)
        Me.LabelCampo1.Name = "LabelCampo1"
        Me.LabelCampo1.Size = New System.Drawing.Size(107, 15)
        Me.LabelCampo1.TabIndex = 20
        Me.LabelCampo1.Text = "Campo 1:"
        Me.LabelCampo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCampo7
        '
        Me.LabelCampo7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo7.Location = New System.Drawing.Point(-1, 154)
        Me.LabelCampo7.Name = "LabelCampo7"
        Me.LabelCampo7.Size = New System.Drawing.Size(107, 15)
        Me.LabelCampo7.TabIndex = 41
        Me.LabelCampo7.Text = "Campo 7:"
        Me.LabelCampo7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Campo2
        '
        Me.Campo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo2.FormattingEnabled = True
        Me.Campo2.IntegralHeight = False
        Me.Campo2.Location = New System.Drawing.Point(107, 30)
        Me.Campo2.MaxLength = 255
        Me.Campo2.Name = "Campo2"
        Me.Campo2.Size = New System.Drawing.Size(346, 23)
        Me.Campo2.TabIndex = 21
        '
        'LabelCampo6
        '
        Me.LabelCampo6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo6.Location = New System.Drawing.Point(-1, 130)
        Me.LabelCampo6.Name = "LabelCampo6"
        Me.LabelCampo6.Size = New System.Drawing.Size(107, 15)
        Me.LabelCampo6.TabIndex = 40
        Me.LabelCampo6.Text = "Campo 6:"
        Me.LabelCampo6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Campo3
        '
        Me.Campo3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo3.FormattingEnabled = True
        Me.Campo3.IntegralHeight = False
        Me.Campo3.Location = New System.Drawing.Point(107, 54)
        Me.Campo3.MaxLength = 255
        Me.Campo3.Name = "Campo3"
        Me.Campo3.Size = New System.Drawing.Size(346, 23)
        Me.Campo3.TabIndex = 23
        '
        'LabelCampo5
        '
        Me.LabelCampo5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo5.Location = New System.Drawing.Point(-1, 106)
        Me.LabelCampo5.Name = "LabelCampo5"
        Me.LabelCampo5.Size = New System.Drawing.Size(107, 15)
        Me.LabelCampo5.TabIndex = 39
        Me.LabelCampo5.Text = "Campo 5:"
        Me.LabelCampo5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Campo4
        '
        Me.Campo4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo4.FormattingEnabled = True
        Me.Campo4.IntegralHeight = False
        Me.Campo4.Location = New System.Drawing.Point(107, 78)
        Me.Campo4.MaxLength = 255
        Me.Campo4.Name = "Campo4"
        Me.Campo4.Size = New System.Drawing.Size(346, 23)
        Me.Campo4.TabIndex = 25
        '
        'LabelCampo4
        '
        Me.LabelCampo4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo4.Location = New System.Drawing.Point(-1, 82)
        Me.LabelCampo4.Name = "LabelCampo4"
        Me.LabelCampo4.Size = New System.Drawing.Size(107, 15)
        Me.LabelCampo4.TabIndex = 38
        Me.LabelCampo4.Text = "Campo 4:"
        Me.LabelCampo4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Campo5
        '
        Me.Campo5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo5.FormattingEnabled = True
        Me.Campo5.IntegralHeight = False
        Me.Campo5.Location = New System.Drawing.Point(107, 102)
        Me.Campo5.MaxLength = 255
        Me.Campo5.Name = "Campo5"
        Me.Campo5.Size = New System.Drawing.Size(346, 23)
        Me.Campo5.TabIndex = 27
        '
        'LabelCampo3
        '
        Me.LabelCampo3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo3.Location = New System.Drawing.Point(-1, 58)
        Me.LabelCampo3.Name = "LabelCampo3"
        Me.LabelCampo3.Size = New System.Drawing.Size(107, 15)
        Me.LabelCampo3.TabIndex = 37
        Me.LabelCampo3.Text = "Campo 3:"
        Me.LabelCampo3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Campo6
        '
        Me.Campo6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo6.FormattingEnabled = True
        Me.Campo6.IntegralHeight = False
        Me.Campo6.Location = New System.Drawing.Point(107, 126)
        Me.Campo6.MaxLength = 255
        Me.Campo6.Name = "Campo6"
        Me.Campo6.Size = New System.Drawing.Size(346, 23)
        Me.Campo6.TabIndex = 29
        '
        'LabelCampo2
        '
        Me.LabelCampo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo2.Location = New System.Drawing.Point(-1, 34)
        Me.LabelCampo2.Name = "LabelCampo2"
        Me.LabelCampo2.Size = New System.Drawing.Size(107, 15)
        Me.LabelCampo2.TabIndex = 36
        Me.LabelCampo2.Text = "Campo 2:"
        Me.LabelCampo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Campo7
        '
        Me.Campo7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo7.FormattingEnabled = True
        Me.Campo7.IntegralHeight = False
        Me.Campo7.Location = New System.Drawing.Point(107, 150)
        Me.Campo7.MaxLength = 255
        Me.Campo7.Name = "Campo7"
        Me.Campo7.Size = New System.Drawing.Size(346, 23)
        Me.Campo7.TabIndex = 31
        '
        'Campo9
        '
        Me.Campo9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo9.FormattingEnabled = True
        Me.Campo9.IntegralHeight = False
        Me.Campo9.Location = New System.Drawing.Point(107, 198)
        Me.Campo9.MaxLength = 255
        Me.Campo9.Name = "Campo9"
        Me.Campo9.Size = New System.Drawing.Size(346, 23)
        Me.Campo9.TabIndex = 35
        '
        'Campo8
        '
        Me.Campo8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Campo8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Campo8.FormattingEnabled = True
        Me.Campo8.IntegralHeight = False
        Me.Campo8.Location = New System.Drawing.Point(107, 174)
        Me.Campo8.MaxLength = 255
        Me.Campo8.Name = "Campo8"
        Me.Campo8.Size = New System.Drawing.Size(346, 23)
        Me.Campo8.TabIndex = 33
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Immagine)
        Me.TabPage2.Controls.Add(Me.ImmagineAnagrafica)
        Me.TabPage2.Controls.Add(Me.SelezionaImmagine)
        Me.TabPage2.Controls.Add(Me.PercorsoImmagine)
        Me.TabPage2.Controls.Add(Me.CancImmagine)
        Me.TabPage2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(480, 225)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Immagine"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.DarkGray
        Me.Label24.Location = New System.Drawing.Point(313, 136)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(150, 30)
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "4:3 (min. 1024 x 768 pixel)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "*.jpg / *.bmp /" & Global.Microsoft.VisualBasic.Chr(32) & "*.png"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Immagine
        '
        Me.Immagine.BackColor = System.Drawing.Color.LightGray
        Me.Immagine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Immagine.Image = CType(resources.GetObject("Immagine.Image"), System.Drawing.Image)
        Me.Immagine.Location = New System.Drawing.Point(3, 3)
        Me.Immagine.Name = "Immagine"
        Me.Immagine.Size = New System.Drawing.Size(300, 220)
        Me.Immagine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Immagine.TabIndex = 0
        Me.Immagine.TabStop = False
        '
        'ImmagineAnagrafica
        '
        Me.ImmagineAnagrafica.AutoSize = True
        Me.ImmagineAnagrafica.Location = New System.Drawing.Point(156, 172)
        Me.ImmagineAnagrafica.Name = "ImmagineAnagrafica"
        Me.ImmagineAnagrafica.Size = New System.Drawing.Size(147, 19)
        Me.ImmagineAnagrafica.TabIndex = 6
        Me.ImmagineAnagrafica.Text = "Immagine Anagrafica"
        Me.ImmagineAnagrafica.UseVisualStyleBackColor = True
        Me.ImmagineAnagrafica.Visible = False
        '
        'SelezionaImmagine
        '
        Me.SelezionaImmagine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaImmagine.Image = CType(resources.GetObject("SelezionaImmagine.Image"), System.Drawing.Image)
        Me.SelezionaImmagine.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SelezionaImmagine.Location = New System.Drawing.Point(306, 2)
        Me.SelezionaImmagine.Name = "SelezionaImmagine"
        Me.SelezionaImmagine.Size = New System.Drawing.Size(172, 66)
        Me.SelezionaImmagine.TabIndex = 2
        Me.SelezionaImmagine.Text = "Seleziona"
        Me.SelezionaImmagine.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SelezionaImmagine.UseVisualStyleBackColor = True
        '
        'PercorsoImmagine
        '
        Me.PercorsoImmagine.Location = New System.Drawing.Point(156, 189)
        Me.PercorsoImmagine.Name = "PercorsoImmagine"
        Me.PercorsoImmagine.Size = New System.Drawing.Size(135, 21)
        Me.PercorsoImmagine.TabIndex = 5
        Me.PercorsoImmagine.Visible = False
        '
        'CancImmagine
        '
        Me.CancImmagine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancImmagine.Image = CType(resources.GetObject("CancImmagine.Image"), System.Drawing.Image)
        Me.CancImmagine.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CancImmagine.Location = New System.Drawing.Point(306, 67)
        Me.CancImmagine.Name = "CancImmagine"
        Me.CancImmagine.Size = New System.Drawing.Size(172, 66)
        Me.CancImmagine.TabIndex = 3
        Me.CancImmagine.Text = "Cancella"
        Me.CancImmagine.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.CancImmagine.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.Note)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(480, 225)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Note"
        '
        'Note
        '
        Me.Note.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Note.Location = New System.Drawing.Point(3, 3)
        Me.Note.Multiline = True
        Me.Note.Name = "Note"
        Me.Note.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Note.Size = New System.Drawing.Size(475, 218)
        Me.Note.TabIndex = 24
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.GroupBox15)
        Me.TabPage5.Controls.Add(Me.ImportoFido)
        Me.TabPage5.Controls.Add(Me.NoteFido)
        Me.TabPage5.Controls.Add(Me.Label51)
        Me.TabPage5.Controls.Add(Me.Label20)
        Me.TabPage5.Controls.Add(Me.Label50)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(480, 225)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Fido"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.AvvisaSuperamentoFidoInTuttiIDocumenti)
        Me.GroupBox15.Controls.Add(Me.SoloSeAmministratore)
        Me.GroupBox15.Controls.Add(Me.BloccaSuperamentoFido)
        Me.GroupBox15.ForeColor = System.Drawing.Color.Gray
        Me.GroupBox15.Location = New System.Drawing.Point(109, 161)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(352, 61)
        Me.GroupBox15.TabIndex = 27
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "...in caso di superamento fido"
        '
        'AvvisaSuperamentoFidoInTuttiIDocumenti
        '
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.AutoSize = True
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.Location = New System.Drawing.Point(6, 38)
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.Name = "AvvisaSuperamentoFidoInTuttiIDocumenti"
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.Size = New System.Drawing.Size(162, 19)
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.TabIndex = 2
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.TabStop = False
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.Text = "Avvisa in tutti i documenti"
        Me.AvvisaSuperamentoFidoInTuttiIDocumenti.UseVisualStyleBackColor = True
        '
        'SoloSeAmministratore
        '
        Me.SoloSeAmministratore.AutoSize = True
        Me.SoloSeAmministratore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SoloSeAmministratore.Enabled = False
        Me.SoloSeAmministratore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SoloSeAmministratore.Location = New System.Drawing.Point(135, 19)
        Me.SoloSeAmministratore.Name = "SoloSeAmministratore"
        Me.SoloSeAmministratore.Size = New System.Drawing.Size(202, 19)
        Me.SoloSeAmministratore.TabIndex = 1
        Me.SoloSeAmministratore.TabStop = False
        Me.SoloSeAmministratore.Text = "...solo se non è l'amministratore"
        Me.SoloSeAmministratore.UseVisualStyleBackColor = True
        '
        'BloccaSuperamentoFido
        '
        Me.BloccaSuperamentoFido.AutoSize = True
        Me.BloccaSuperamentoFido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BloccaSuperamentoFido.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BloccaSuperamentoFido.Location = New System.Drawing.Point(6, 19)
        Me.BloccaSuperamentoFido.Name = "BloccaSuperamentoFido"
        Me.BloccaSuperamentoFido.Size = New System.Drawing.Size(123, 19)
        Me.BloccaSuperamentoFido.TabIndex = 0
        Me.BloccaSuperamentoFido.TabStop = False
        Me.BloccaSuperamentoFido.Text = "Blocca operazioni"
        Me.BloccaSuperamentoFido.UseVisualStyleBackColor = True
        '
        'ImportoFido
        '
        Me.ImportoFido.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.ImportoFido.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportoFido.Location = New System.Drawing.Point(109, 3)
        Me.ImportoFido.MaxLength = 255
        Me.ImportoFido.Name = "ImportoFido"
        Me.ImportoFido.Size = New System.Drawing.Size(113, 21)
        Me.ImportoFido.TabIndex = 0
        Me.ImportoFido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NoteFido
        '
        Me.NoteFido.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteFido.Location = New System.Drawing.Point(109, 25)
        Me.NoteFido.MaxLength = 255
        Me.NoteFido.Multiline = True
        Me.NoteFido.Name = "NoteFido"
        Me.NoteFido.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NoteFido.Size = New System.Drawing.Size(352, 130)
        Me.NoteFido.TabIndex = 25
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(55, 6)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(52, 15)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "Importo:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(224, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(14, 15)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "€"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(71, 28)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(36, 15)
        Me.Label50.TabIndex = 6
        Me.Label50.Text = "Note:"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label34)
        Me.GroupBox19.Controls.Add(Me.ComuneStabileOrganizzazione)
        Me.GroupBox19.Controls.Add(Me.NazioneStabileOrganizzazione)
        Me.GroupBox19.Controls.Add(Me.CapStabileOrganizzazione)
        Me.GroupBox19.Controls.Add(Me.IndirizzoStabileOrganizzazione)
        Me.GroupBox19.Controls.Add(Me.Label46)
        Me.GroupBox19.Controls.Add(Me.Label52)
        Me.GroupBox19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(194, 352)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(488, 73)
        Me.GroupBox19.TabIndex = 4
        Me.GroupBox19.TabStop = False
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Gray
        Me.Label34.Location = New System.Drawing.Point(2, 9)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(484, 16)
        Me.Label34.TabIndex = 162
        Me.Label34.Text = "Stabile Organizzazione"
        '
        'ComuneStabileOrganizzazione
        '
        Me.ComuneStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneStabileOrganizzazione.Location = New System.Drawing.Point(174, 49)
        Me.ComuneStabileOrganizzazione.MaxLength = 60
        Me.ComuneStabileOrganizzazione.Name = "ComuneStabileOrganizzazione"
        Me.ComuneStabileOrganizzazione.Size = New System.Drawing.Size(253, 21)
        Me.ComuneStabileOrganizzazione.TabIndex = 2
        '
        'NazioneStabileOrganizzazione
        '
        Me.NazioneStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NazioneStabileOrganizzazione.Location = New System.Drawing.Point(428, 49)
        Me.NazioneStabileOrganizzazione.MaxLength = 2
        Me.NazioneStabileOrganizzazione.Name = "NazioneStabileOrganizzazione"
        Me.NazioneStabileOrganizzazione.Size = New System.Drawing.Size(58, 21)
        Me.NazioneStabileOrganizzazione.TabIndex = 3
        '
        'CapStabileOrganizzazione
        '
        Me.CapStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapStabileOrganizzazione.Location = New System.Drawing.Point(119, 49)
        Me.CapStabileOrganizzazione.MaxLength = 5
        Me.CapStabileOrganizzazione.Name = "CapStabileOrganizzazione"
        Me.CapStabileOrganizzazione.Size = New System.Drawing.Size(54, 21)
        Me.CapStabileOrganizzazione.TabIndex = 1
        '
        'IndirizzoStabileOrganizzazione
        '
        Me.IndirizzoStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoStabileOrganizzazione.Location = New System.Drawing.Point(119, 27)
        Me.IndirizzoStabileOrganizzazione.MaxLength = 80
        Me.IndirizzoStabileOrganizzazione.Name = "IndirizzoStabileOrganizzazione"
        Me.IndirizzoStabileOrganizzazione.Size = New System.Drawing.Size(367, 21)
        Me.IndirizzoStabileOrganizzazione.TabIndex = 0
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(63, 30)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(54, 15)
        Me.Label46.TabIndex = 153
        Me.Label46.Text = "Indirizzo:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label52.Location = New System.Drawing.Point(1, 52)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(117, 15)
        Me.Label52.TabIndex = 154

    End Sub

End Class
