Partial Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.GroupBoxStatoInvioFE.TabStop = False
        '
        'LabelProgressivoInvioFEInviato
        '
        Me.LabelProgressivoInvioFEInviato.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelProgressivoInvioFEInviato.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgressivoInvioFEInviato.ForeColor = System.Drawing.Color.Black
        Me.LabelProgressivoInvioFEInviato.Location = New System.Drawing.Point(80, 9)
        Me.LabelProgressivoInvioFEInviato.Name = "LabelProgressivoInvioFEInviato"
        Me.LabelProgressivoInvioFEInviato.Size = New System.Drawing.Size(53, 16)
        Me.LabelProgressivoInvioFEInviato.TabIndex = 320
        Me.LabelProgressivoInvioFEInviato.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelProgressivoFE
        '
        Me.LabelProgressivoFE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgressivoFE.ForeColor = System.Drawing.Color.Gray
        Me.LabelProgressivoFE.Location = New System.Drawing.Point(117, 11)
        Me.LabelProgressivoFE.Name = "LabelProgressivoFE"
        Me.LabelProgressivoFE.Size = New System.Drawing.Size(73, 18)
        Me.LabelProgressivoFE.TabIndex = 203
        Me.LabelProgressivoFE.Text = "00000"
        Me.LabelProgressivoFE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelStatoFE
        '
        Me.LabelStatoFE.AutoSize = True
        Me.LabelStatoFE.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatoFE.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelStatoFE.Location = New System.Drawing.Point(3, 12)
        Me.LabelStatoFE.Name = "LabelStatoFE"
        Me.LabelStatoFE.Size = New System.Drawing.Size(99, 16)
        Me.LabelStatoFE.TabIndex = 201
        Me.LabelStatoFE.Text = "XML Esportato"
        '
        'GroupBoxBancaPropria
        '
        Me.GroupBoxBancaPropria.Controls.Add(Me.Bic)
        Me.GroupBoxBancaPropria.Controls.Add(Me.CodiceBanca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.Iban)
        Me.GroupBoxBancaPropria.Controls.Add(Me.Banca)
        Me.GroupBoxBancaPropria.Controls.Add(Me.Agenzia)
        Me.GroupBoxBancaPropria.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxBancaPropria.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxBancaPropria.Location = New System.Drawing.Point(490, 9)
        Me.GroupBoxBancaPropria.Name = "GroupBoxBancaPropria"
        Me.GroupBoxBancaPropria.Size = New System.Drawing.Size(274, 135)
        Me.GroupBoxBancaPropria.TabIndex = 199
        Me.GroupBoxBancaPropria.TabStop = False
        '
        'Bic
        '
        Me.Bic.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bic.BackColor = System.Drawing.Color.White
        Me.Bic.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bic.Location = New System.Drawing.Point(4, 101)
        Me.Bic.MaxLength = 255
        Me.Bic.Name = "Bic"
        Me.Bic.Size = New System.Drawing.Size(266, 21)
        Me.Bic.TabIndex = 4
        '
        'CodiceBanca
        '
        Me.CodiceBanca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodiceBanca.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CodiceBanca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceBanca.FormattingEnabled = True
        Me.CodiceBanca.Location = New System.Drawing.Point(4, 11)
        Me.CodiceBanca.Name = "CodiceBanca"
        Me.CodiceBanca.Size = New System.Drawing.Size(266, 23)
        Me.CodiceBanca.TabIndex = 0
        '
        'Iban
        '
        Me.Iban.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Iban.BackColor = System.Drawing.Color.White
        Me.Iban.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Iban.Location = New System.Drawing.Point(4, 79)
        Me.Iban.MaxLength = 255
        Me.Iban.Name = "Iban"
        Me.Iban.Size = New System.Drawing.Size(266, 21)
        Me.Iban.TabIndex = 3
        '
        'Banca
        '
        Me.Banca.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Banca.BackColor = System.Drawing.Color.White
        Me.Banca.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Banca.Location = New System.Drawing.Point(4, 35)
        Me.Banca.MaxLength = 255
        Me.Banca.Name = "Banca"
        Me.Banca.Size = New System.Drawing.Size(266, 21)
        Me.Banca.TabIndex = 1
        '
        'Agenzia
        '
        Me.Agenzia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Agenzia.BackColor = System.Drawing.Color.White
        Me.Agenzia.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Agenzia.Location = New System.Drawing.Point(4, 57)
        Me.Agenzia.MaxLength = 255
        Me.Agenzia.Name = "Agenzia"
        Me.Agenzia.Size = New System.Drawing.Size(266, 21)
        Me.Agenzia.TabIndex = 2
        '
        'GroupBoxBancaCliente
        '
        Me.GroupBoxBancaCliente.Controls.Add(Me.DescrizioneBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.BicBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.NoteBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.IbanBancaCliente)
        Me.GroupBoxBancaCliente.Controls.Add(Me.AgenziaBancaCliente)
        Me.GroupBoxBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxBancaCliente.ForeColor = System.Drawing.Color.Gray
        Me.GroupBoxBancaCliente.Location = New System.Drawing.Point(489, 139)
        Me.GroupBoxBancaCliente.Name = "GroupBoxBancaCliente"
        Me.GroupBoxBancaCliente.Size = New System.Drawing.Size(274, 158)
        Me.GroupBoxBancaCliente.TabIndex = 201
        Me.GroupBoxBancaCliente.TabStop = False
        '
        'DescrizioneBancaCliente
        '
        Me.DescrizioneBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DescrizioneBancaCliente.BackColor = System.Drawing.Color.White
        Me.DescrizioneBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneBancaCliente.Location = New System.Drawing.Point(4, 11)
        Me.DescrizioneBancaCliente.MaxLength = 255
        Me.DescrizioneBancaCliente.Name = "DescrizioneBancaCliente"
        Me.DescrizioneBancaCliente.Size = New System.Drawing.Size(266, 21)
        Me.DescrizioneBancaCliente.TabIndex = 34
        '
        'BicBancaCliente
        '
        Me.BicBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BicBancaCliente.BackColor = System.Drawing.Color.White
        Me.BicBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BicBancaCliente.Location = New System.Drawing.Point(4, 79)
        Me.BicBancaCliente.MaxLength = 255
        Me.BicBancaCliente.Name = "BicBancaCliente"
        Me.BicBancaCliente.Size = New System.Drawing.Size(266, 21)
        Me.BicBancaCliente.TabIndex = 37
        '
        'NoteBancaCliente
        '
        Me.NoteBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoteBancaCliente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NoteBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoteBancaCliente.Location = New System.Drawing.Point(4, 101)
        Me.NoteBancaCliente.MaxLength = 255
        Me.NoteBancaCliente.Multiline = True
        Me.NoteBancaCliente.Name = "NoteBancaCliente"
        Me.NoteBancaCliente.ReadOnly = True
        Me.NoteBancaCliente.Size = New System.Drawing.Size(266, 47)
        Me.NoteBancaCliente.TabIndex = 121
        '
        'IbanBancaCliente
        '
        Me.IbanBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IbanBancaCliente.BackColor = System.Drawing.Color.White
        Me.IbanBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IbanBancaCliente.Location = New System.Drawing.Point(4, 57)
        Me.IbanBancaCliente.MaxLength = 255
        Me.IbanBancaCliente.Name = "IbanBancaCliente"
        Me.IbanBancaCliente.Size = New System.Drawing.Size(266, 21)
        Me.IbanBancaCliente.TabIndex = 36
        '
        'AgenziaBancaCliente
        '
        Me.AgenziaBancaCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AgenziaBancaCliente.BackColor = System.Drawing.Color.White
        Me.AgenziaBancaCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AgenziaBancaCliente.Location = New System.Drawing.Point(4, 35)
        Me.AgenziaBancaCliente.MaxLength = 255
        Me.AgenziaBancaCliente.Name = "AgenziaBancaCliente"
        Me.AgenziaBancaCliente.Size = New System.Drawing.Size(266, 21)
        Me.AgenziaBancaCliente.TabIndex = 35
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(882, 80)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(775, 473)
        Me.TabControl1.TabIndex = 589
        Me.TabControl1.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FatturaIntegrazione)
        Me.TabPage1.Controls.Add(Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive)
        Me.TabPage1.Controls.Add(Me.ModelloX)
        Me.TabPage1.Controls.Add(Me.DatiAccompagnatori)
        Me.TabPage1.Controls.Add(Me.FatturaContoTerzi)
        Me.TabPage1.Controls.Add(Me.DocumentoDaTerzi)
        Me.TabPage1.Controls.Add(Me.CreaCredito)
        Me.TabPage1.Controls.Add(Me.CreaDebito)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBoxAltriDatiGestionali)
        Me.TabPage1.Controls.Add(Me.EsigibilitaIva)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.IvaInclusa)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.SplitPayment)
        Me.TabPage1.Controls.Add(Me.FatturaSemplificata)
        Me.TabPage1.Controls.Add(Me.GroupBoxStatoInvioFE)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(767, 445)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Varie"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'FatturaIntegrazione
        '
        Me.FatturaIntegrazione.AutoSize = True
        Me.FatturaIntegrazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FatturaIntegrazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FatturaIntegrazione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FatturaIntegrazione.Location = New System.Drawing.Point(338, 359)
        Me.FatturaIntegrazione.Name = "FatturaIntegrazione"
        Me.FatturaIntegrazione.Size = New System.Drawing.Size(134, 19)
        Me.FatturaIntegrazione.TabIndex = 599
        Me.FatturaIntegrazione.TabStop = False
        Me.FatturaIntegrazione.Text = "Fattura Integrazione"
        Me.FatturaIntegrazione.UseVisualStyleBackColor = True
        '
        'CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive
        '
        Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.BackColor = System.Drawing.Color.White
        Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Location = New System.Drawing.Point(497, 156)
        Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.MaxLength = 6
        Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Name = "CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive"
        Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Size = New System.Drawing.Size(112, 21)
        Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.TabIndex = 598
        Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.TabStop = False
        Me.CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ModelloX
        '
        Me.ModelloX.AutoSize = True
        Me.ModelloX.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ModelloX.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModelloX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ModelloX.Location = New System.Drawing.Point(376, 160)
        Me.ModelloX.Name = "ModelloX"
        Me.ModelloX.Size = New System.Drawing.Size(78, 19)
        Me.ModelloX.TabIndex = 597
        Me.ModelloX.TabStop = False
        Me.ModelloX.Text = "ModelloX"
        Me.ModelloX.UseVisualStyleBackColor = True
        '
        'DatiAccompagnatori
        '
        Me.DatiAccompagnatori.AutoSize = True
        Me.DatiAccompagnatori.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DatiAccompagnatori.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DatiAccompagnatori.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DatiAccompagnatori.Location = New System.Drawing.Point(145, 210)
        Me.DatiAccompagnatori.Name = "DatiAccompagnatori"
        Me.DatiAccompagnatori.Size = New System.Drawing.Size(145, 19)
        Me.DatiAccompagnatori.TabIndex = 596
        Me.DatiAccompagnatori.TabStop = False
        Me.DatiAccompagnatori.Text = "Dati Accompagnatori"
        Me.DatiAccompagnatori.UseVisualStyleBackColor = True
        '
        'FatturaContoTerzi
        '
        Me.FatturaContoTerzi.AutoSize = True
        Me.FatturaContoTerzi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FatturaContoTerzi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FatturaContoTerzi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FatturaContoTerzi.Location = New System.Drawing.Point(338, 341)
        Me.FatturaContoTerzi.Name = "FatturaContoTerzi"
        Me.FatturaContoTerzi.Size = New System.Drawing.Size(128, 19)
        Me.FatturaContoTerzi.TabIndex = 595
        Me.FatturaContoTerzi.TabStop = False
        Me.FatturaContoTerzi.Text = "Fattura Conto Terzi"
        Me.FatturaContoTerzi.UseVisualStyleBackColor = True
        '
        'DocumentoDaTerzi
        '
        Me.DocumentoDaTerzi.AutoSize = True
        Me.DocumentoDaTerzi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DocumentoDaTerzi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentoDaTerzi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DocumentoDaTerzi.Location = New System.Drawing.Point(338, 323)
        Me.DocumentoDaTerzi.Name = "DocumentoDaTerzi"
        Me.DocumentoDaTerzi.Size = New System.Drawing.Size(135, 19)
        Me.DocumentoDaTerzi.TabIndex = 594
        Me.DocumentoDaTerzi.TabStop = False
        Me.DocumentoDaTerzi.Text = "Documento da Terzi"
        Me.DocumentoDaTerzi.UseVisualStyleBackColor = True
        '
        'CreaCredito
        '
        Me.CreaCredito.AutoSize = True
        Me.CreaCredito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaCredito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaCredito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CreaCredito.Location = New System.Drawing.Point(338, 304)
        Me.CreaCredito.Name = "CreaCredito"
        Me.CreaCredito.Size = New System.Drawing.Size(96, 19)
        Me.CreaCredito.TabIndex = 593
        Me.CreaCredito.TabStop = False
        Me.CreaCredito.Text = "Crea Credito"
        Me.CreaCredito.UseVisualStyleBackColor = True
        '
        'CreaDebito
        '
        Me.CreaDebito.AutoSize = True
        Me.CreaDebito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaDebito.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaDebito.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CreaDebito.Location = New System.Drawing.Point(338, 286)
        Me.CreaDebito.Name = "CreaDebito"
        Me.CreaDebito.Size = New System.Drawing.Size(92, 19)
        Me.CreaDebito.TabIndex = 592
        Me.CreaDebito.TabStop = False
        Me.CreaDebito.Text = "Crea Debito"
        Me.CreaDebito.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.CausaleDocumento)
        Me.GroupBox17.Controls.Add(Me.Label35)
        Me.GroupBox17.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox17.Location = New System.Drawing.Point(423, 2)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(216, 141)
        Me.GroupBox17.TabIndex = 568
        Me.GroupBox17.TabStop = False
        '
        'CausaleDocumento
        '
        Me.CausaleDocumento.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CausaleDocumento.BackColor = System.Drawing.Color.White
        Me.CausaleDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CausaleDocumento.Location = New System.Drawing.Point(4, 29)
        Me.CausaleDocumento.MaxLength = 200
        Me.CausaleDocumento.Multiline = True
        Me.CausaleDocumento.Name = "CausaleDocumento"
        Me.CausaleDocumento.Size = New System.Drawing.Size(208, 109)
        Me.CausaleDocumento.TabIndex = 331
        '
        'Label35
        '
        Me.Label35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Gray
        Me.Label35.Location = New System.Drawing.Point(3, 10)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(210, 16)
        Me.Label35.TabIndex = 330
        Me.Label35.Text = "Causale Documento"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBoxAltriDatiGestionali
        '
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label57)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label7)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label55)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label12)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.Label43)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.RiferimentoNumero)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.TipoDato)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.RiferimentoData)
        Me.GroupBoxAltriDatiGestionali.Controls.Add(Me.RiferimentoTesto)
        Me.GroupBoxAltriDatiGestionali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxAltriDatiGestionali.Location = New System.Drawing.Point(9, 226)
        Me.GroupBoxAltriDatiGestionali.Name = "GroupBoxAltriDatiGestionali"
        Me.GroupBoxAltriDatiGestionali.Size = New System.Drawing.Size(315, 122)
        Me.GroupBoxAltriDatiGestionali.TabIndex = 567
        Me.GroupBoxAltriDatiGestionali.TabStop = False
        '
        'Label57
        '
        Me.Label57.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.DarkGray
        Me.Label57.Location = New System.Drawing.Point(3, 56)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(309, 16)
        Me.Label57.TabIndex = 343
        Me.Label57.Text = "Riferimenti ..."
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(5, 98)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 15)
        Me.Label7.TabIndex = 342
        Me.Label7.Text = "Nro / Data:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.White
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(30, 76)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(40, 15)
        Me.Label55.TabIndex = 341
        Me.Label55.Text = "Testo:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(7, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 15)
        Me.Label12.TabIndex = 340
        Me.Label12.Text = "Tipo Dato:"
        '
        'Label43
        '
        Me.Label43.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Gray
        Me.Label43.Location = New System.Drawing.Point(3, 10)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(309, 16)
        Me.Label43.TabIndex = 339
        Me.Label43.Text = "Altri Dati Gestionali"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RiferimentoNumero
        '
        Me.RiferimentoNumero.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoNumero.Location = New System.Drawing.Point(71, 96)
        Me.RiferimentoNumero.MaxLength = 21
        Me.RiferimentoNumero.Name = "RiferimentoNumero"
        Me.RiferimentoNumero.Size = New System.Drawing.Size(170, 21)
        Me.RiferimentoNumero.TabIndex = 2
        '
        'TipoDato
        '
        Me.TipoDato.BackColor = System.Drawing.SystemColors.Info
        Me.TipoDato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDato.Location = New System.Drawing.Point(71, 30)
        Me.TipoDato.MaxLength = 10
        Me.TipoDato.Name = "TipoDato"
        Me.TipoDato.Size = New System.Drawing.Size(241, 21)
        Me.TipoDato.TabIndex = 0
        '
        'RiferimentoData
        '
        Me.RiferimentoData.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoData.Location = New System.Drawing.Point(242, 96)
        Me.RiferimentoData.MaxLength = 10
        Me.RiferimentoData.Name = "RiferimentoData"
        Me.RiferimentoData.Size = New System.Drawing.Size(70, 21)
        Me.RiferimentoData.TabIndex = 3
        Me.RiferimentoData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RiferimentoTesto
        '
        Me.RiferimentoTesto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RiferimentoTesto.Location = New System.Drawing.Point(71, 74)
        Me.RiferimentoTesto.MaxLength = 60
        Me.RiferimentoTesto.Name = "RiferimentoTesto"
        Me.RiferimentoTesto.Size = New System.Drawing.Size(241, 21)
        Me.RiferimentoTesto.TabIndex = 1
        '
        'EsigibilitaIva
        '
        Me.EsigibilitaIva.BackColor = System.Drawing.Color.White
        Me.EsigibilitaIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EsigibilitaIva.Location = New System.Drawing.Point(157, 183)
        Me.EsigibilitaIva.MaxLength = 6
        Me.EsigibilitaIva.Name = "EsigibilitaIva"
        Me.EsigibilitaIva.Size = New System.Drawing.Size(128, 21)
        Me.EsigibilitaIva.TabIndex = 325
        Me.EsigibilitaIva.TabStop = False
        Me.EsigibilitaIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label49)
        Me.GroupBox3.Controls.Add(Me.FormatoTrasmissione)
        Me.GroupBox3.Controls.Add(Me.ProgressivoInvioTrasmissione)
        Me.GroupBox3.Controls.Add(Me.IDCodiceTrasmittente)
        Me.GroupBox3.Controls.Add(Me.IDPaeseTrasmittente)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(334, 228)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(344, 52)
        Me.GroupBox3.TabIndex = 591
        Me.GroupBox3.TabStop = False
        '
        'Label49
        '
        Me.Label49.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Gray
        Me.Label49.Location = New System.Drawing.Point(3, 10)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(338, 16)
        Me.Label49.TabIndex = 332
        Me.Label49.Text = "Paese      Codice                                      Progr.          For" & _
            "mato"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FormatoTrasmissione
        '
        Me.FormatoTrasmissione.BackColor = System.Drawing.SystemColors.Info
        Me.FormatoTrasmissione.Enabled = False
        Me.FormatoTrasmissione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormatoTrasmissione.Location = New System.Drawing.Point(276, 29)
        Me.FormatoTrasmissione.MaxLength = 5
        Me.FormatoTrasmissione.Name = "FormatoTrasmissione"
        Me.FormatoTrasmissione.Size = New System.Drawing.Size(64, 21)
        Me.FormatoTrasmissione.TabIndex = 148
        Me.FormatoTrasmissione.TabStop = False
        '
        'ProgressivoInvioTrasmissione
        '
        Me.ProgressivoInvioTrasmissione.BackColor = System.Drawing.SystemColors.Info
        Me.ProgressivoInvioTrasmissione.Enabled = False
        Me.ProgressivoInvioTrasmissione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressivoInvioTrasmissione.Location = New System.Drawing.Point(213, 29)
        Me.ProgressivoInvioTrasmissione.MaxLength = 10
        Me.ProgressivoInvioTrasmissione.Name = "ProgressivoInvioTrasmissione"
        Me.ProgressivoInvioTrasmissione.ReadOnly = True
        Me.ProgressivoInvioTrasmissione.Size = New System.Drawing.Size(62, 21)
        Me.ProgressivoInvioTrasmissione.TabIndex = 146
        Me.ProgressivoInvioTrasmissione.TabStop = False
        '
        'IDCodiceTrasmittente
        '
        Me.IDCodiceTrasmittente.BackColor = System.Drawing.SystemColors.Info
        Me.IDCodiceTrasmittente.Enabled = False
        Me.IDCodiceTrasmittente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDCodiceTrasmittente.Location = New System.Drawing.Point(60, 29)
        Me.IDCodiceTrasmittente.MaxLength = 28
        Me.IDCodiceTrasmittente.Name = "IDCodiceTrasmittente"
        Me.IDCodiceTrasmittente.ReadOnly = True
        Me.IDCodiceTrasmittente.Size = New System.Drawing.Size(152, 21)
        Me.IDCodiceTrasmittente.TabIndex = 144
        Me.IDCodiceTrasmittente.TabStop = False
        '
        'IDPaeseTrasmittente
        '
        Me.IDPaeseTrasmittente.BackColor = System.Drawing.SystemColors.Info
        Me.IDPaeseTrasmittente.Enabled = False
        Me.IDPaeseTrasmittente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IDPaeseTrasmittente.Location = New System.Drawing.Point(4, 29)
        Me.IDPaeseTrasmittente.MaxLength = 2
        Me.IDPaeseTrasmittente.Name = "IDPaeseTrasmittente"
        Me.IDPaeseTrasmittente.ReadOnly = True
        Me.IDPaeseTrasmittente.Size = New System.Drawing.Size(55, 21)
        Me.IDPaeseTrasmittente.TabIndex = 0
        Me.IDPaeseTrasmittente.TabStop = False
        '
        'IvaInclusa
        '
        Me.IvaInclusa.AutoSize = True
        Me.IvaInclusa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IvaInclusa.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IvaInclusa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.IvaInclusa.Location = New System.Drawing.Point(6, 174)
        Me.IvaInclusa.Name = "IvaInclusa"
        Me.IvaInclusa.Size = New System.Drawing.Size(86, 19)
        Me.IvaInclusa.TabIndex = 324
        Me.IvaInclusa.TabStop = False
        Me.IvaInclusa.Text = "Iva Inclusa"
        Me.IvaInclusa.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.NomeFileBlocco01)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.NomeFileBlocco02)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.NomeFileBlocco03)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(304, 184)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(344, 36)
        Me.GroupBox6.TabIndex = 590
        Me.GroupBox6.TabStop = False
        '
        'NomeFileBlocco01
        '
        Me.NomeFileBlocco01.BackColor = System.Drawing.SystemColors.Info
        Me.NomeFileBlocco01.Enabled = False
        Me.NomeFileBlocco01.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeFileBlocco01.Location = New System.Drawing.Point(4, 11)
        Me.NomeFileBlocco01.MaxLength = 2
        Me.NomeFileBlocco01.Name = "NomeFileBlocco01"
        Me.NomeFileBlocco01.ReadOnly = True
        Me.NomeFileBlocco01.Size = New System.Drawing.Size(25, 21)
        Me.NomeFileBlocco01.TabIndex = 138
        Me.NomeFileBlocco01.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(306, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 17)
        Me.Label4.TabIndex = 142
        Me.Label4.Text = ".xml"
        '
        'NomeFileBlocco02
        '
        Me.NomeFileBlocco02.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NomeFileBlocco02.BackColor = System.Drawing.SystemColors.Info
        Me.NomeFileBlocco02.Enabled = False
        Me.NomeFileBlocco02.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeFileBlocco02.Location = New System.Drawing.Point(30, 11)
        Me.NomeFileBlocco02.MaxLength = 16
        Me.NomeFileBlocco02.Name = "NomeFileBlocco02"
        Me.NomeFileBlocco02.ReadOnly = True
        Me.NomeFileBlocco02.Size = New System.Drawing.Size(213, 21)
        Me.NomeFileBlocco02.TabIndex = 139
        Me.NomeFileBlocco02.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(245, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 17)
        Me.Label5.TabIndex = 141
        Me.Label5.Text = "_"
        '
        'NomeFileBlocco03
        '
        Me.NomeFileBlocco03.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NomeFileBlocco03.BackColor = System.Drawing.SystemColors.Info
        Me.NomeFileBlocco03.Enabled = False
        Me.NomeFileBlocco03.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeFileBlocco03.Location = New System.Drawing.Point(261, 11)
        Me.NomeFileBlocco03.MaxLength = 5
        Me.NomeFileBlocco03.Name = "NomeFileBlocco03"
        Me.NomeFileBlocco03.ReadOnly = True
        Me.NomeFileBlocco03.Size = New System.Drawing.Size(44, 21)
        Me.NomeFileBlocco03.TabIndex = 140
        Me.NomeFileBlocco03.TabStop = False
        '
        'FatturaSemplificata
        '
        Me.FatturaSemplificata.AutoSize = True
        Me.FatturaSemplificata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FatturaSemplificata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FatturaSemplificata.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FatturaSemplificata.Location = New System.Drawing.Point(6, 149)
        Me.FatturaSemplificata.Name = "FatturaSemplificata"
        Me.FatturaSemplificata.Size = New System.Drawing.Size(140, 19)
        Me.FatturaSemplificata.TabIndex = 323
        Me.FatturaSemplificata.TabStop = False
        Me.FatturaSemplificata.Text = "Fattura Semplificata"
        Me.FatturaSemplificata.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CodiceIvaAnagrafica)
        Me.TabPage2.Controls.Add(Me.DicituraIvaAnagrafica)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBoxIntestatario)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(767, 445)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "Cliente"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CodiceIvaAnagrafica
        '
        Me.CodiceIvaAnagrafica.BackColor = System.Drawing.Color.White
        Me.CodiceIvaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceIvaAnagrafica.Location = New System.Drawing.Point(432, 198)
        Me.CodiceIvaAnagrafica.MaxLength = 255
        Me.CodiceIvaAnagrafica.Multiline = True
        Me.CodiceIvaAnagrafica.Name = "CodiceIvaAnagrafica"
        Me.CodiceIvaAnagrafica.Size = New System.Drawing.Size(169, 23)
        Me.CodiceIvaAnagrafica.TabIndex = 579
        '
        'DicituraIvaAnagrafica
        '
        Me.DicituraIvaAnagrafica.BackColor = System.Drawing.Color.White
        Me.DicituraIvaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DicituraIvaAnagrafica.Location = New System.Drawing.Point(432, 227)
        Me.DicituraIvaAnagrafica.MaxLength = 255
        Me.DicituraIvaAnagrafica.Multiline = True
        Me.DicituraIvaAnagrafica.Name = "DicituraIvaAnagrafica"
        Me.DicituraIvaAnagrafica.Size = New System.Drawing.Size(169, 23)
        Me.DicituraIvaAnagrafica.TabIndex = 578
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.NazioneCessionarioStabileOrganizzazione)
        Me.GroupBox1.Controls.Add(Me.ComuneCessionarioStabileOrganizzazione)
        Me.GroupBox1.Controls.Add(Me.CapCessionarioStabileOrganizzazione)
        Me.GroupBox1.Controls.Add(Me.IndirizzoCessionarioStabileOrganizzazione)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 304)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(375, 58)
        Me.GroupBox1.TabIndex = 576
        Me.GroupBox1.TabStop = False
        '
        'NazioneCessionarioStabileOrganizzazione
        '
        Me.NazioneCessionarioStabileOrganizzazione.BackColor = System.Drawing.Color.White
        Me.NazioneCessionarioStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NazioneCessionarioStabileOrganizzazione.Location = New System.Drawing.Point(339, 32)
        Me.NazioneCessionarioStabileOrganizzazione.MaxLength = 255
        Me.NazioneCessionarioStabileOrganizzazione.Name = "NazioneCessionarioStabileOrganizzazione"
        Me.NazioneCessionarioStabileOrganizzazione.Size = New System.Drawing.Size(33, 21)
        Me.NazioneCessionarioStabileOrganizzazione.TabIndex = 28
        Me.NazioneCessionarioStabileOrganizzazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComuneCessionarioStabileOrganizzazione
        '
        Me.ComuneCessionarioStabileOrganizzazione.BackColor = System.Drawing.Color.White
        Me.ComuneCessionarioStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComuneCessionarioStabileOrganizzazione.Location = New System.Drawing.Point(60, 32)
        Me.ComuneCessionarioStabileOrganizzazione.MaxLength = 60
        Me.ComuneCessionarioStabileOrganizzazione.Name = "ComuneCessionarioStabileOrganizzazione"
        Me.ComuneCessionarioStabileOrganizzazione.Size = New System.Drawing.Size(278, 21)
        Me.ComuneCessionarioStabileOrganizzazione.TabIndex = 27
        '
        'CapCessionarioStabileOrganizzazione
        '
        Me.CapCessionarioStabileOrganizzazione.BackColor = System.Drawing.Color.White
        Me.CapCessionarioStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CapCessionarioStabileOrganizzazione.Location = New System.Drawing.Point(3, 32)
        Me.CapCessionarioStabileOrganizzazione.MaxLength = 255
        Me.CapCessionarioStabileOrganizzazione.Name = "CapCessionarioStabileOrganizzazione"
        Me.CapCessionarioStabileOrganizzazione.Size = New System.Drawing.Size(56, 21)
        Me.CapCessionarioStabileOrganizzazione.TabIndex = 26
        Me.CapCessionarioStabileOrganizzazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IndirizzoCessionarioStabileOrganizzazione
        '
        Me.IndirizzoCessionarioStabileOrganizzazione.BackColor = System.Drawing.Color.White
        Me.IndirizzoCessionarioStabileOrganizzazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndirizzoCessionarioStabileOrganizzazione.Location = New System.Drawing.Point(3, 10)
        Me.IndirizzoCessionarioStabileOrganizzazione.MaxLength = 60
        Me.IndirizzoCessionarioStabileOrganizzazione.Name = "IndirizzoCessionarioStabileOrganizzazione"
        Me.IndirizzoCessionarioStabileOrganizzazione.Size = New System.Drawing.Size(369, 21)
        Me.IndirizzoCessionarioStabileOrganizzazione.TabIndex = 25
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBoxSpeseIncasso)
        Me.TabPage3.Controls.Add(Me.GroupBox30)
        Me.TabPage3.Controls.Add(Me.GroupBox13)
        Me.TabPage3.Controls.Add(Me.GroupBoxBancaPropria)
        Me.TabPage3.Controls.Add(Me.PanelInserimentoManualeScadenze)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBoxBancaCliente)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(767, 445)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Pagamento / Banche"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GrigliaRiferimenti)
        Me.TabPage4.Controls.Add(Me.Righe)
        Me.TabPage4.Controls.Add(Me.GrigliaAltriDati)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(767, 445)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "Righe / Doc. Rif."
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GrigliaRiferimenti
        '
        Me.GrigliaRiferimenti.AllowUserToAddRows = False
        Me.GrigliaRiferimenti.AllowUserToDeleteRows = False
        Me.GrigliaRiferimenti.AllowUserToResizeColumns = False
        Me.GrigliaRiferimenti.AllowUserToResizeRows = False
        Me.GrigliaRiferimenti.BackgroundColor = System.Drawing.Color.LightGray
        Me.GrigliaRiferimenti.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrigliaRiferimenti.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaRiferimenti.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GrigliaRiferimenti.Location = New System.Drawing.Point(3, 286)
        Me.GrigliaRiferimenti.Name = "GrigliaRiferimenti"
        Me.GrigliaRiferimenti.RowHeadersVisible = False
        Me.GrigliaRiferimenti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaRiferimenti.Size = New System.Drawing.Size(452, 91)
        Me.GrigliaRiferimenti.TabIndex = 3
        Me.GrigliaRiferimenti.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.NettoDaPagare)
        Me.TabPage6.Controls.Add(Me.TotaleDocumento)
        Me.TabPage6.Controls.Add(Me.TotaleIva)
        Me.TabPage6.Controls.Add(Me.TotaleImponibile)
        Me.TabPage6.Controls.Add(Me.GroupBox37)
        Me.TabPage6.Controls.Add(Me.GroupBox2)
        Me.TabPage6.Controls.Add(Me.GrigliaIvaDocumento)
        Me.TabPage6.Controls.Add(Me.GroupBox35)
        Me.TabPage6.Controls.Add(Me.GroupBox11)
        Me.TabPage6.Controls.Add(Me.GroupBox38)
        Me.TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(767, 445)
        Me.TabPage6.TabIndex = 6
        Me.TabPage6.Text = "Totali"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'NettoDaPagare
        '
        Me.NettoDaPagare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NettoDaPagare.Location = New System.Drawing.Point(55, 324)
        Me.NettoDaPagare.Name = "NettoDaPagare"
        Me.NettoDaPagare.Size = New System.Drawing.Size(116, 21)
        Me.NettoDaPagare.TabIndex = 590
        Me.NettoDaPagare.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleDocumento
        '
        Me.TotaleDocumento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleDocumento.Location = New System.Drawing.Point(55, 301)
        Me.TotaleDocumento.Name = "TotaleDocumento"
        Me.TotaleDocumento.Size = New System.Drawing.Size(116, 21)
        Me.TotaleDocumento.TabIndex = 589
        Me.TotaleDocumento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleIva
        '
        Me.TotaleIva.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleIva.Location = New System.Drawing.Point(55, 278)
        Me.TotaleIva.Name = "TotaleIva"
        Me.TotaleIva.Size = New System.Drawing.Size(116, 21)
        Me.TotaleIva.TabIndex = 588
        Me.TotaleIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TotaleImponibile
        '
        Me.TotaleImponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleImponibile.Location = New System.Drawing.Point(55, 255)
        Me.TotaleImponibile.Name = "TotaleImponibile"
        Me.TotaleImponibile.Size = New System.Drawing.Size(116, 21)
        Me.TotaleImponibile.TabIndex = 587
        Me.TotaleImponibile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox20)
        Me.TabPage5.Controls.Add(Me.GroupBox24)
        Me.TabPage5.Controls.Add(Me.GroupBox12)
        Me.TabPage5.Controls.Add(Me.GroupBox14)
        Me.TabPage5.Controls.Add(Me.GroupBox19)
        Me.TabPage5.Controls.Add(Me.Art73)
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Controls.Add(Me.GroupBoxCodiceRitenutaEnasarco)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(767, 445)
        Me.TabPage5.TabIndex = 7
        Me.TabPage5.Text = "Cedente"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label68)
        Me.GroupBox20.Controls.Add(Me.Label69)
        Me.GroupBox20.Controls.Add(Me.Email)
        Me.GroupBox20.Controls.Add(Me.Telefono)
        Me.GroupBox20.Controls.Add(Me.Label70)
        Me.GroupBox20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(3, 357)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(482, 77)
        Me.GroupBox20.TabIndex = 594
        Me.GroupBox20.TabStop = False
        '
        'Label68
        '
        Me.Label68.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label68.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Gray
        Me.Label68.Location = New System.Drawing.Point(3, 10)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(475, 16)
        Me.Label68.TabIndex = 336
    End Sub

End Class
