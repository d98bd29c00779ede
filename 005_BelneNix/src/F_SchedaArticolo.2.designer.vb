Partial Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form
    
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(20, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 15)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "da cliente:"
        '
        'OrdinatiPerCliente
        '
        Me.OrdinatiPerCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrdinatiPerCliente.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OrdinatiPerCliente.Enabled = False
        Me.OrdinatiPerCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinatiPerCliente.Location = New System.Drawing.Point(83, 29)
        Me.OrdinatiPerCliente.Name = "OrdinatiPerCliente"
        Me.OrdinatiPerCliente.Size = New System.Drawing.Size(105, 21)
        Me.OrdinatiPerCliente.TabIndex = 13
        Me.OrdinatiPerCliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OrdinatiAFornitore
        '
        Me.OrdinatiAFornitore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OrdinatiAFornitore.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OrdinatiAFornitore.Enabled = False
        Me.OrdinatiAFornitore.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrdinatiAFornitore.Location = New System.Drawing.Point(83, 51)
        Me.OrdinatiAFornitore.Name = "OrdinatiAFornitore"
        Me.OrdinatiAFornitore.Size = New System.Drawing.Size(105, 21)
        Me.OrdinatiAFornitore.TabIndex = 14
        Me.OrdinatiAFornitore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.BackColor = System.Drawing.Color.DarkGray
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(2, 9)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(202, 17)
        Me.Label45.TabIndex = 266
        Me.Label45.Text = "Magazzino in uso:"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCampo4
        '
        Me.LabelCampo4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo4.Location = New System.Drawing.Point(8, 104)
        Me.LabelCampo4.Name = "LabelCampo4"
        Me.LabelCampo4.Size = New System.Drawing.Size(99, 15)
        Me.LabelCampo4.TabIndex = 42
        Me.LabelCampo4.Text = "Campo 4:"
        Me.LabelCampo4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Campo4
        '
        Me.Campo4.BackColor = System.Drawing.Color.White
        Me.Campo4.FormattingEnabled = True
        Me.Campo4.IntegralHeight = False
        Me.Campo4.Location = New System.Drawing.Point(108, 101)
        Me.Campo4.Name = "Campo4"
        Me.Campo4.Size = New System.Drawing.Size(149, 23)
        Me.Campo4.TabIndex = 29
        '
        'LabelCampo3
        '
        Me.LabelCampo3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo3.Location = New System.Drawing.Point(8, 80)
        Me.LabelCampo3.Name = "LabelCampo3"
        Me.LabelCampo3.Size = New System.Drawing.Size(99, 15)
        Me.LabelCampo3.TabIndex = 40
        Me.LabelCampo3.Text = "Campo 3:"
        Me.LabelCampo3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCampo2
        '
        Me.LabelCampo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo2.Location = New System.Drawing.Point(8, 56)
        Me.LabelCampo2.Name = "LabelCampo2"
        Me.LabelCampo2.Size = New System.Drawing.Size(99, 15)
        Me.LabelCampo2.TabIndex = 39
        Me.LabelCampo2.Text = "Campo 2:"
        Me.LabelCampo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCampo1
        '
        Me.LabelCampo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCampo1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCampo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCampo1.Location = New System.Drawing.Point(8, 33)
        Me.LabelCampo1.Name = "LabelCampo1"
        Me.LabelCampo1.Size = New System.Drawing.Size(99, 15)
        Me.LabelCampo1.TabIndex = 38
        Me.LabelCampo1.Text = "Campo 1:"
        Me.LabelCampo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Campo3
        '
        Me.Campo3.BackColor = System.Drawing.Color.White
        Me.Campo3.FormattingEnabled = True
        Me.Campo3.IntegralHeight = False
        Me.Campo3.Location = New System.Drawing.Point(108, 77)
        Me.Campo3.Name = "Campo3"
        Me.Campo3.Size = New System.Drawing.Size(149, 23)
        Me.Campo3.TabIndex = 28
        '
        'Campo2
        '
        Me.Campo2.BackColor = System.Drawing.Color.White
        Me.Campo2.FormattingEnabled = True
        Me.Campo2.IntegralHeight = False
        Me.Campo2.Location = New System.Drawing.Point(108, 53)
        Me.Campo2.Name = "Campo2"
        Me.Campo2.Size = New System.Drawing.Size(149, 23)
        Me.Campo2.TabIndex = 27
        '
        'Campo1
        '
        Me.Campo1.BackColor = System.Drawing.Color.White
        Me.Campo1.FormattingEnabled = True
        Me.Campo1.IntegralHeight = False
        Me.Campo1.Location = New System.Drawing.Point(108, 29)
        Me.Campo1.Name = "Campo1"
        Me.Campo1.Size = New System.Drawing.Size(149, 23)
        Me.Campo1.TabIndex = 26
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita5ScontoTEXT)
        Me.GroupBox2.Controls.Add(Me.ScontoVendita5TEXT)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita4ScontoTEXT)
        Me.GroupBox2.Controls.Add(Me.ScontoVendita4TEXT)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita3ScontoTEXT)
        Me.GroupBox2.Controls.Add(Me.ScontoVendita3TEXT)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita2ScontoTEXT)
        Me.GroupBox2.Controls.Add(Me.ScontoVendita2TEXT)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita1ScontoTEXT)
        Me.GroupBox2.Controls.Add(Me.ScontoVendita1TEXT)
        Me.GroupBox2.Controls.Add(Me.LabelListinoAcquistoScontoTEXT)
        Me.GroupBox2.Controls.Add(Me.ScontoAcquistoTEXT)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita5Ivato)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita4Ivato)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita3Ivato)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita2Ivato)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita1Ivato)
        Me.GroupBox2.Controls.Add(Me.LabelListinoAcquistoIvato)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita5Imponibile)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita4Imponibile)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita3Imponibile)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita2Imponibile)
        Me.GroupBox2.Controls.Add(Me.LabelListinoVendita1Imponibile)
        Me.GroupBox2.Controls.Add(Me.LabelListinoAcquistoImponibile)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.PrezzoVendita5)
        Me.GroupBox2.Controls.Add(Me.PrezzoVendita5IvaInclusa)
        Me.GroupBox2.Controls.Add(Me.PrezzoVendita4IvaInclusa)
        Me.GroupBox2.Controls.Add(Me.PrezzoVendita3IvaInclusa)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.PrezzoVendita2IvaInclusa)
        Me.GroupBox2.Controls.Add(Me.ApplicaRicaricoVendita5)
        Me.GroupBox2.Controls.Add(Me.RicaricoVendita5)
        Me.GroupBox2.Controls.Add(Me.PrezzoVendita1IvaInclusa)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.PrezzoAcquistoIvaInclusa)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.ApplicaRicaricoVendita4)
        Me.GroupBox2.Controls.Add(Me.RicaricoVendita4)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.ApplicaRicaricoVendita3)
        Me.GroupBox2.Controls.Add(Me.RicaricoVendita3)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.ApplicaRicaricoVendita2)
        Me.GroupBox2.Controls.Add(Me.RicaricoVendita2)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.ApplicaRicaricoVendita1)
        Me.GroupBox2.Controls.Add(Me.RicaricoVendita1)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.ApplicaRicaricoAcquisto)
        Me.GroupBox2.Controls.Add(Me.ApplicaScontoAcquisto)
        Me.GroupBox2.Controls.Add(Me.ScontoRicaricoAcquisto)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.PrezzoVendita4)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.PrezzoVendita3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.PrezzoVendita2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.PrezzoVendita1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.PrezzoAcquisto)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Panel4)
        Me.GroupBox2.Controls.Add(Me.Panel5)
        Me.GroupBox2.Controls.Add(Me.Panel6)
        Me.GroupBox2.Controls.Add(Me.Panel7)
        Me.GroupBox2.Controls.Add(Me.Label57)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 281)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(560, 163)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'LabelListinoVendita5ScontoTEXT
        '
        Me.LabelListinoVendita5ScontoTEXT.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita5ScontoTEXT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita5ScontoTEXT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita5ScontoTEXT.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita5ScontoTEXT.Location = New System.Drawing.Point(334, 139)
        Me.LabelListinoVendita5ScontoTEXT.Name = "LabelListinoVendita5ScontoTEXT"
        Me.LabelListinoVendita5ScontoTEXT.Size = New System.Drawing.Size(76, 18)
        Me.LabelListinoVendita5ScontoTEXT.TabIndex = 573
        Me.LabelListinoVendita5ScontoTEXT.Text = "Sconti"
        Me.LabelListinoVendita5ScontoTEXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScontoVendita5TEXT
        '
        Me.ScontoVendita5TEXT.BackColor = System.Drawing.Color.White
        Me.ScontoVendita5TEXT.Location = New System.Drawing.Point(333, 138)
        Me.ScontoVendita5TEXT.Name = "ScontoVendita5TEXT"
        Me.ScontoVendita5TEXT.Size = New System.Drawing.Size(78, 21)
        Me.ScontoVendita5TEXT.TabIndex = 572
        '
        'LabelListinoVendita4ScontoTEXT
        '
        Me.LabelListinoVendita4ScontoTEXT.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita4ScontoTEXT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita4ScontoTEXT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita4ScontoTEXT.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita4ScontoTEXT.Location = New System.Drawing.Point(334, 117)
        Me.LabelListinoVendita4ScontoTEXT.Name = "LabelListinoVendita4ScontoTEXT"
        Me.LabelListinoVendita4ScontoTEXT.Size = New System.Drawing.Size(76, 18)
        Me.LabelListinoVendita4ScontoTEXT.TabIndex = 571
        Me.LabelListinoVendita4ScontoTEXT.Text = "Sconti"
        Me.LabelListinoVendita4ScontoTEXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScontoVendita4TEXT
        '
        Me.ScontoVendita4TEXT.BackColor = System.Drawing.Color.White
        Me.ScontoVendita4TEXT.Location = New System.Drawing.Point(333, 116)
        Me.ScontoVendita4TEXT.Name = "ScontoVendita4TEXT"
        Me.ScontoVendita4TEXT.Size = New System.Drawing.Size(78, 21)
        Me.ScontoVendita4TEXT.TabIndex = 570
        '
        'LabelListinoVendita3ScontoTEXT
        '
        Me.LabelListinoVendita3ScontoTEXT.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita3ScontoTEXT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita3ScontoTEXT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita3ScontoTEXT.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita3ScontoTEXT.Location = New System.Drawing.Point(334, 95)
        Me.LabelListinoVendita3ScontoTEXT.Name = "LabelListinoVendita3ScontoTEXT"
        Me.LabelListinoVendita3ScontoTEXT.Size = New System.Drawing.Size(76, 18)
        Me.LabelListinoVendita3ScontoTEXT.TabIndex = 569
        Me.LabelListinoVendita3ScontoTEXT.Text = "Sconti"
        Me.LabelListinoVendita3ScontoTEXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScontoVendita3TEXT
        '
        Me.ScontoVendita3TEXT.BackColor = System.Drawing.Color.White
        Me.ScontoVendita3TEXT.Location = New System.Drawing.Point(333, 94)
        Me.ScontoVendita3TEXT.Name = "ScontoVendita3TEXT"
        Me.ScontoVendita3TEXT.Size = New System.Drawing.Size(78, 21)
        Me.ScontoVendita3TEXT.TabIndex = 568
        '
        'LabelListinoVendita2ScontoTEXT
        '
        Me.LabelListinoVendita2ScontoTEXT.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita2ScontoTEXT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita2ScontoTEXT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita2ScontoTEXT.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita2ScontoTEXT.Location = New System.Drawing.Point(334, 73)
        Me.LabelListinoVendita2ScontoTEXT.Name = "LabelListinoVendita2ScontoTEXT"
        Me.LabelListinoVendita2ScontoTEXT.Size = New System.Drawing.Size(76, 18)
        Me.LabelListinoVendita2ScontoTEXT.TabIndex = 567
        Me.LabelListinoVendita2ScontoTEXT.Text = "Sconti"
        Me.LabelListinoVendita2ScontoTEXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScontoVendita2TEXT
        '
        Me.ScontoVendita2TEXT.BackColor = System.Drawing.Color.White
        Me.ScontoVendita2TEXT.Location = New System.Drawing.Point(333, 72)
        Me.ScontoVendita2TEXT.Name = "ScontoVendita2TEXT"
        Me.ScontoVendita2TEXT.Size = New System.Drawing.Size(78, 21)
        Me.ScontoVendita2TEXT.TabIndex = 566
        '
        'LabelListinoVendita1ScontoTEXT
        '
        Me.LabelListinoVendita1ScontoTEXT.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita1ScontoTEXT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita1ScontoTEXT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita1ScontoTEXT.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita1ScontoTEXT.Location = New System.Drawing.Point(334, 51)
        Me.LabelListinoVendita1ScontoTEXT.Name = "LabelListinoVendita1ScontoTEXT"
        Me.LabelListinoVendita1ScontoTEXT.Size = New System.Drawing.Size(76, 18)
        Me.LabelListinoVendita1ScontoTEXT.TabIndex = 565
        Me.LabelListinoVendita1ScontoTEXT.Text = "Sconti"
        Me.LabelListinoVendita1ScontoTEXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScontoVendita1TEXT
        '
        Me.ScontoVendita1TEXT.BackColor = System.Drawing.Color.White
        Me.ScontoVendita1TEXT.Location = New System.Drawing.Point(333, 50)
        Me.ScontoVendita1TEXT.Name = "ScontoVendita1TEXT"
        Me.ScontoVendita1TEXT.Size = New System.Drawing.Size(78, 21)
        Me.ScontoVendita1TEXT.TabIndex = 564
        '
        'LabelListinoAcquistoScontoTEXT
        '
        Me.LabelListinoAcquistoScontoTEXT.BackColor = System.Drawing.Color.White
        Me.LabelListinoAcquistoScontoTEXT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoAcquistoScontoTEXT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoAcquistoScontoTEXT.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoAcquistoScontoTEXT.Location = New System.Drawing.Point(334, 29)
        Me.LabelListinoAcquistoScontoTEXT.Name = "LabelListinoAcquistoScontoTEXT"
        Me.LabelListinoAcquistoScontoTEXT.Size = New System.Drawing.Size(76, 18)
        Me.LabelListinoAcquistoScontoTEXT.TabIndex = 563
        Me.LabelListinoAcquistoScontoTEXT.Text = "Sconti"
        Me.LabelListinoAcquistoScontoTEXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScontoAcquistoTEXT
        '
        Me.ScontoAcquistoTEXT.BackColor = System.Drawing.Color.White
        Me.ScontoAcquistoTEXT.Location = New System.Drawing.Point(333, 28)
        Me.ScontoAcquistoTEXT.Name = "ScontoAcquistoTEXT"
        Me.ScontoAcquistoTEXT.Size = New System.Drawing.Size(78, 21)
        Me.ScontoAcquistoTEXT.TabIndex = 562
        '
        'LabelListinoVendita5Ivato
        '
        Me.LabelListinoVendita5Ivato.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita5Ivato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita5Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita5Ivato.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita5Ivato.Location = New System.Drawing.Point(201, 139)
        Me.LabelListinoVendita5Ivato.Name = "LabelListinoVendita5Ivato"
        Me.LabelListinoVendita5Ivato.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoVendita5Ivato.TabIndex = 560
        Me.LabelListinoVendita5Ivato.Text = "Ivato ..."
        Me.LabelListinoVendita5Ivato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoVendita4Ivato
        '
        Me.LabelListinoVendita4Ivato.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita4Ivato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita4Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita4Ivato.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita4Ivato.Location = New System.Drawing.Point(201, 117)
        Me.LabelListinoVendita4Ivato.Name = "LabelListinoVendita4Ivato"
        Me.LabelListinoVendita4Ivato.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoVendita4Ivato.TabIndex = 559
        Me.LabelListinoVendita4Ivato.Text = "Ivato ..."
        Me.LabelListinoVendita4Ivato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoVendita3Ivato
        '
        Me.LabelListinoVendita3Ivato.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita3Ivato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita3Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita3Ivato.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita3Ivato.Location = New System.Drawing.Point(201, 95)
        Me.LabelListinoVendita3Ivato.Name = "LabelListinoVendita3Ivato"
        Me.LabelListinoVendita3Ivato.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoVendita3Ivato.TabIndex = 558
        Me.LabelListinoVendita3Ivato.Text = "Ivato ..."
        Me.LabelListinoVendita3Ivato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoVendita2Ivato
        '
        Me.LabelListinoVendita2Ivato.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita2Ivato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita2Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita2Ivato.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita2Ivato.Location = New System.Drawing.Point(201, 73)
        Me.LabelListinoVendita2Ivato.Name = "LabelListinoVendita2Ivato"
        Me.LabelListinoVendita2Ivato.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoVendita2Ivato.TabIndex = 557
        Me.LabelListinoVendita2Ivato.Text = "Ivato ..."
        Me.LabelListinoVendita2Ivato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoVendita1Ivato
        '
        Me.LabelListinoVendita1Ivato.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita1Ivato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita1Ivato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita1Ivato.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita1Ivato.Location = New System.Drawing.Point(201, 51)
        Me.LabelListinoVendita1Ivato.Name = "LabelListinoVendita1Ivato"
        Me.LabelListinoVendita1Ivato.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoVendita1Ivato.TabIndex = 556
        Me.LabelListinoVendita1Ivato.Text = "Ivato ..."
        Me.LabelListinoVendita1Ivato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoAcquistoIvato
        '
        Me.LabelListinoAcquistoIvato.BackColor = System.Drawing.Color.White
        Me.LabelListinoAcquistoIvato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoAcquistoIvato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoAcquistoIvato.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoAcquistoIvato.Location = New System.Drawing.Point(201, 29)
        Me.LabelListinoAcquistoIvato.Name = "LabelListinoAcquistoIvato"
        Me.LabelListinoAcquistoIvato.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoAcquistoIvato.TabIndex = 555
        Me.LabelListinoAcquistoIvato.Text = "Ivato ..."
        Me.LabelListinoAcquistoIvato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoVendita5Imponibile
        '
        Me.LabelListinoVendita5Imponibile.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita5Imponibile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita5Imponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita5Imponibile.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita5Imponibile.Location = New System.Drawing.Point(68, 139)
        Me.LabelListinoVendita5Imponibile.Name = "LabelListinoVendita5Imponibile"
        Me.LabelListinoVendita5Imponibile.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoVendita5Imponibile.TabIndex = 554
        Me.LabelListinoVendita5Imponibile.Text = "Imponibile ..."
        Me.LabelListinoVendita5Imponibile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoVendita4Imponibile
        '
        Me.LabelListinoVendita4Imponibile.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita4Imponibile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita4Imponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita4Imponibile.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita4Imponibile.Location = New System.Drawing.Point(68, 117)
        Me.LabelListinoVendita4Imponibile.Name = "LabelListinoVendita4Imponibile"
        Me.LabelListinoVendita4Imponibile.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoVendita4Imponibile.TabIndex = 553
        Me.LabelListinoVendita4Imponibile.Text = "Imponibile ..."
        Me.LabelListinoVendita4Imponibile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoVendita3Imponibile
        '
        Me.LabelListinoVendita3Imponibile.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita3Imponibile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita3Imponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita3Imponibile.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita3Imponibile.Location = New System.Drawing.Point(68, 95)
        Me.LabelListinoVendita3Imponibile.Name = "LabelListinoVendita3Imponibile"
        Me.LabelListinoVendita3Imponibile.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoVendita3Imponibile.TabIndex = 552
        Me.LabelListinoVendita3Imponibile.Text = "Imponibile ..."
        Me.LabelListinoVendita3Imponibile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoVendita2Imponibile
        '
        Me.LabelListinoVendita2Imponibile.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita2Imponibile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita2Imponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita2Imponibile.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita2Imponibile.Location = New System.Drawing.Point(68, 73)
        Me.LabelListinoVendita2Imponibile.Name = "LabelListinoVendita2Imponibile"
        Me.LabelListinoVendita2Imponibile.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoVendita2Imponibile.TabIndex = 551
        Me.LabelListinoVendita2Imponibile.Text = "Imponibile ..."
        Me.LabelListinoVendita2Imponibile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoVendita1Imponibile
        '
        Me.LabelListinoVendita1Imponibile.BackColor = System.Drawing.Color.White
        Me.LabelListinoVendita1Imponibile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoVendita1Imponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoVendita1Imponibile.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoVendita1Imponibile.Location = New System.Drawing.Point(68, 51)
        Me.LabelListinoVendita1Imponibile.Name = "LabelListinoVendita1Imponibile"
        Me.LabelListinoVendita1Imponibile.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoVendita1Imponibile.TabIndex = 550
        Me.LabelListinoVendita1Imponibile.Text = "Imponibile ..."
        Me.LabelListinoVendita1Imponibile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelListinoAcquistoImponibile
        '
        Me.LabelListinoAcquistoImponibile.BackColor = System.Drawing.Color.White
        Me.LabelListinoAcquistoImponibile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelListinoAcquistoImponibile.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelListinoAcquistoImponibile.ForeColor = System.Drawing.Color.Silver
        Me.LabelListinoAcquistoImponibile.Location = New System.Drawing.Point(68, 29)
        Me.LabelListinoAcquistoImponibile.Name = "LabelListinoAcquistoImponibile"
        Me.LabelListinoAcquistoImponibile.Size = New System.Drawing.Size(88, 18)
        Me.LabelListinoAcquistoImponibile.TabIndex = 549
        Me.LabelListinoAcquistoImponibile.Text = "Imponibile ..."
        Me.LabelListinoAcquistoImponibile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(411, 138)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(15, 16)
        Me.Label29.TabIndex = 63
        Me.Label29.Text = "»"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(411, 116)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(15, 16)
        Me.Label27.TabIndex = 62
        Me.Label27.Text = "»"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(411, 94)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(15, 16)
        Me.Label23.TabIndex = 61
        Me.Label23.Text = "»"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(411, 72)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(15, 16)
        Me.Label21.TabIndex = 60
        Me.Label21.Text = "»"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(411, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 16)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "»"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(411, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 16)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "»"
        '
        'PrezzoVendita5
        '
        Me.PrezzoVendita5.BackColor = System.Drawing.Color.White
        Me.PrezzoVendita5.Location = New System.Drawing.Point(67, 138)
        Me.PrezzoVendita5.Name = "PrezzoVendita5"
        Me.PrezzoVendita5.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoVendita5.TabIndex = 15
        Me.PrezzoVendita5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrezzoVendita5IvaInclusa
        '
        Me.PrezzoVendita5IvaInclusa.BackColor = System.Drawing.Color.White
        Me.PrezzoVendita5IvaInclusa.Location = New System.Drawing.Point(200, 138)
        Me.PrezzoVendita5IvaInclusa.Name = "PrezzoVendita5IvaInclusa"
        Me.PrezzoVendita5IvaInclusa.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoVendita5IvaInclusa.TabIndex = 23
        Me.PrezzoVendita5IvaInclusa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrezzoVendita4IvaInclusa
        '
        Me.PrezzoVendita4IvaInclusa.BackColor = System.Drawing.Color.White
        Me.PrezzoVendita4IvaInclusa.Location = New System.Drawing.Point(200, 116)
        Me.PrezzoVendita4IvaInclusa.Name = "PrezzoVendita4IvaInclusa"
        Me.PrezzoVendita4IvaInclusa.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoVendita4IvaInclusa.TabIndex = 22
        Me.PrezzoVendita4IvaInclusa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrezzoVendita3IvaInclusa
        '
        Me.PrezzoVendita3IvaInclusa.BackColor = System.Drawing.Color.White
        Me.PrezzoVendita3IvaInclusa.Location = New System.Drawing.Point(200, 94)
        Me.PrezzoVendita3IvaInclusa.Name = "PrezzoVendita3IvaInclusa"
        Me.PrezzoVendita3IvaInclusa.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoVendita3IvaInclusa.TabIndex = 21
        Me.PrezzoVendita3IvaInclusa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(457, 141)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(16, 15)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "%"
        '
        'PrezzoVendita2IvaInclusa
        '
        Me.PrezzoVendita2IvaInclusa.BackColor = System.Drawing.Color.White
        Me.PrezzoVendita2IvaInclusa.Location = New System.Drawing.Point(200, 72)
        Me.PrezzoVendita2IvaInclusa.Name = "PrezzoVendita2IvaInclusa"
        Me.PrezzoVendita2IvaInclusa.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoVendita2IvaInclusa.TabIndex = 20
        Me.PrezzoVendita2IvaInclusa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ApplicaRicaricoVendita5
        '
        Me.ApplicaRicaricoVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApplicaRicaricoVendita5.Enabled = False
        Me.ApplicaRicaricoVendita5.Location = New System.Drawing.Point(472, 138)
        Me.ApplicaRicaricoVendita5.Name = "ApplicaRicaricoVendita5"
        Me.ApplicaRicaricoVendita5.Size = New System.Drawing.Size(86, 22)
        Me.ApplicaRicaricoVendita5.TabIndex = 39
        Me.ApplicaRicaricoVendita5.TabStop = False
        Me.ApplicaRicaricoVendita5.Text = "Ricarica"
        Me.ApplicaRicaricoVendita5.UseVisualStyleBackColor = True
        '
        'RicaricoVendita5
        '
        Me.RicaricoVendita5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RicaricoVendita5.Location = New System.Drawing.Point(426, 138)
        Me.RicaricoVendita5.Name = "RicaricoVendita5"
        Me.RicaricoVendita5.Size = New System.Drawing.Size(31, 21)
        Me.RicaricoVendita5.TabIndex = 38
        Me.RicaricoVendita5.TabStop = False
        Me.RicaricoVendita5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PrezzoVendita1IvaInclusa
        '
        Me.PrezzoVendita1IvaInclusa.BackColor = System.Drawing.Color.White
        Me.PrezzoVendita1IvaInclusa.Location = New System.Drawing.Point(200, 50)
        Me.PrezzoVendita1IvaInclusa.Name = "PrezzoVendita1IvaInclusa"
        Me.PrezzoVendita1IvaInclusa.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoVendita1IvaInclusa.TabIndex = 19
        Me.PrezzoVendita1IvaInclusa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 141)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 15)
        Me.Label24.TabIndex = 36
        Me.Label24.Text = "Vendita 5:"
        '
        'PrezzoAcquistoIvaInclusa
        '
        Me.PrezzoAcquistoIvaInclusa.BackColor = System.Drawing.Color.White
        Me.PrezzoAcquistoIvaInclusa.Location = New System.Drawing.Point(200, 28)
        Me.PrezzoAcquistoIvaInclusa.Name = "PrezzoAcquistoIvaInclusa"
        Me.PrezzoAcquistoIvaInclusa.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoAcquistoIvaInclusa.TabIndex = 18
        Me.PrezzoAcquistoIvaInclusa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(457, 119)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 15)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = "%"
        '
        'ApplicaRicaricoVendita4
        '
        Me.ApplicaRicaricoVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApplicaRicaricoVendita4.Enabled = False
        Me.ApplicaRicaricoVendita4.Location = New System.Drawing.Point(472, 116)
        Me.ApplicaRicaricoVendita4.Name = "ApplicaRicaricoVendita4"
        Me.ApplicaRicaricoVendita4.Size = New System.Drawing.Size(86, 22)
        Me.ApplicaRicaricoVendita4.TabIndex = 33
        Me.ApplicaRicaricoVendita4.TabStop = False
        Me.ApplicaRicaricoVendita4.Text = "Ricarica"
        Me.ApplicaRicaricoVendita4.UseVisualStyleBackColor = True
        '
        'RicaricoVendita4
        '
        Me.RicaricoVendita4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RicaricoVendita4.Location = New System.Drawing.Point(426, 116)
        Me.RicaricoVendita4.Name = "RicaricoVendita4"
        Me.RicaricoVendita4.Size = New System.Drawing.Size(31, 21)
        Me.RicaricoVendita4.TabIndex = 31
        Me.RicaricoVendita4.TabStop = False
        Me.RicaricoVendita4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(457, 97)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 15)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "%"
        '
        'ApplicaRicaricoVendita3
        '
        Me.ApplicaRicaricoVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApplicaRicaricoVendita3.Enabled = False
        Me.ApplicaRicaricoVendita3.Location = New System.Drawing.Point(472, 94)
        Me.ApplicaRicaricoVendita3.Name = "ApplicaRicaricoVendita3"
        Me.ApplicaRicaricoVendita3.Size = New System.Drawing.Size(86, 22)
        Me.ApplicaRicaricoVendita3.TabIndex = 29
        Me.ApplicaRicaricoVendita3.TabStop = False
        Me.ApplicaRicaricoVendita3.Text = "Ricarica"
        Me.ApplicaRicaricoVendita3.UseVisualStyleBackColor = True
        '
        'RicaricoVendita3
        '
        Me.RicaricoVendita3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RicaricoVendita3.Location = New System.Drawing.Point(426, 94)
        Me.RicaricoVendita3.Name = "RicaricoVendita3"
        Me.RicaricoVendita3.Size = New System.Drawing.Size(31, 21)
        Me.RicaricoVendita3.TabIndex = 27
        Me.RicaricoVendita3.TabStop = False
        Me.RicaricoVendita3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(457, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 15)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "%"
        '
        'ApplicaRicaricoVendita2
        '
        Me.ApplicaRicaricoVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApplicaRicaricoVendita2.Enabled = False
        Me.ApplicaRicaricoVendita2.Location = New System.Drawing.Point(472, 72)
        Me.ApplicaRicaricoVendita2.Name = "ApplicaRicaricoVendita2"
        Me.ApplicaRicaricoVendita2.Size = New System.Drawing.Size(86, 22)
        Me.ApplicaRicaricoVendita2.TabIndex = 25
        Me.ApplicaRicaricoVendita2.TabStop = False
        Me.ApplicaRicaricoVendita2.Text = "Ricarica"
        Me.ApplicaRicaricoVendita2.UseVisualStyleBackColor = True
        '
        'RicaricoVendita2
        '
        Me.RicaricoVendita2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RicaricoVendita2.Location = New System.Drawing.Point(426, 72)
        Me.RicaricoVendita2.Name = "RicaricoVendita2"
        Me.RicaricoVendita2.Size = New System.Drawing.Size(31, 21)
        Me.RicaricoVendita2.TabIndex = 23
        Me.RicaricoVendita2.TabStop = False
        Me.RicaricoVendita2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(457, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 15)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "%"
        '
        'ApplicaRicaricoVendita1
        '
        Me.ApplicaRicaricoVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApplicaRicaricoVendita1.Enabled = False
        Me.ApplicaRicaricoVendita1.Location = New System.Drawing.Point(472, 50)
        Me.ApplicaRicaricoVendita1.Name = "ApplicaRicaricoVendita1"
        Me.ApplicaRicaricoVendita1.Size = New System.Drawing.Size(86, 22)
        Me.ApplicaRicaricoVendita1.TabIndex = 21
        Me.ApplicaRicaricoVendita1.TabStop = False
        Me.ApplicaRicaricoVendita1.Text = "Ricarica"
        Me.ApplicaRicaricoVendita1.UseVisualStyleBackColor = True
        '
        'RicaricoVendita1
        '
        Me.RicaricoVendita1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RicaricoVendita1.Location = New System.Drawing.Point(426, 50)
        Me.RicaricoVendita1.Name = "RicaricoVendita1"
        Me.RicaricoVendita1.Size = New System.Drawing.Size(31, 21)
        Me.RicaricoVendita1.TabIndex = 19
        Me.RicaricoVendita1.TabStop = False
        Me.RicaricoVendita1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(457, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 15)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "%"
        '
        'ApplicaRicaricoAcquisto
        '
        Me.ApplicaRicaricoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApplicaRicaricoAcquisto.Enabled = False
        Me.ApplicaRicaricoAcquisto.Location = New System.Drawing.Point(513, 28)
        Me.ApplicaRicaricoAcquisto.Name = "ApplicaRicaricoAcquisto"
        Me.ApplicaRicaricoAcquisto.Size = New System.Drawing.Size(45, 22)
        Me.ApplicaRicaricoAcquisto.TabIndex = 17
        Me.ApplicaRicaricoAcquisto.TabStop = False
        Me.ApplicaRicaricoAcquisto.Text = "Ric."
        Me.ApplicaRicaricoAcquisto.UseVisualStyleBackColor = True
        '
        'ApplicaScontoAcquisto
        '
        Me.ApplicaScontoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApplicaScontoAcquisto.Enabled = False
        Me.ApplicaScontoAcquisto.Location = New System.Drawing.Point(472, 28)
        Me.ApplicaScontoAcquisto.Name = "ApplicaScontoAcquisto"
        Me.ApplicaScontoAcquisto.Size = New System.Drawing.Size(42, 22)
        Me.ApplicaScontoAcquisto.TabIndex = 16
        Me.ApplicaScontoAcquisto.TabStop = False
        Me.ApplicaScontoAcquisto.Text = "Sc."
        Me.ApplicaScontoAcquisto.UseVisualStyleBackColor = True
        '
        'ScontoRicaricoAcquisto
        '
        Me.ScontoRicaricoAcquisto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ScontoRicaricoAcquisto.Location = New System.Drawing.Point(426, 28)
        Me.ScontoRicaricoAcquisto.Name = "ScontoRicaricoAcquisto"
        Me.ScontoRicaricoAcquisto.Size = New System.Drawing.Size(31, 21)
        Me.ScontoRicaricoAcquisto.TabIndex = 15
        Me.ScontoRicaricoAcquisto.TabStop = False
        Me.ScontoRicaricoAcquisto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 15)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Vendita 4:"
        '
        'PrezzoVendita4
        '
        Me.PrezzoVendita4.BackColor = System.Drawing.Color.White
        Me.PrezzoVendita4.Location = New System.Drawing.Point(67, 116)
        Me.PrezzoVendita4.Name = "PrezzoVendita4"
        Me.PrezzoVendita4.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoVendita4.TabIndex = 12
        Me.PrezzoVendita4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 15)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Vendita 3:"
        '
        'PrezzoVendita3
        '
        Me.PrezzoVendita3.BackColor = System.Drawing.Color.White
        Me.PrezzoVendita3.Location = New System.Drawing.Point(67, 94)
        Me.PrezzoVendita3.Name = "PrezzoVendita3"
        Me.PrezzoVendita3.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoVendita3.TabIndex = 9
        Me.PrezzoVendita3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Vendita 2:"
        '
        'PrezzoVendita2
        '
        Me.PrezzoVendita2.BackColor = System.Drawing.Color.White
        Me.PrezzoVendita2.Location = New System.Drawing.Point(67, 72)
        Me.PrezzoVendita2.Name = "PrezzoVendita2"
        Me.PrezzoVendita2.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoVendita2.TabIndex = 6
        Me.PrezzoVendita2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Vendita 1:"
        '
        'PrezzoVendita1
        '
        Me.PrezzoVendita1.BackColor = System.Drawing.Color.White
        Me.PrezzoVendita1.Location = New System.Drawing.Point(67, 50)
        Me.PrezzoVendita1.Name = "PrezzoVendita1"
        Me.PrezzoVendita1.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoVendita1.TabIndex = 3
        Me.PrezzoVendita1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Acquisto:"
        '
        'PrezzoAcquisto
        '
        Me.PrezzoAcquisto.BackColor = System.Drawing.Color.White
        Me.PrezzoAcquisto.Location = New System.Drawing.Point(67, 28)
        Me.PrezzoAcquisto.Name = "PrezzoAcquisto"
        Me.PrezzoAcquisto.Size = New System.Drawing.Size(90, 21)
        Me.PrezzoAcquisto.TabIndex = 0
        Me.PrezzoAcquisto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.ImmagineImponibileAcquisto)
        Me.Panel1.Controls.Add(Me.ImmagineIvatoAcquisto)
        Me.Panel1.Controls.Add(Me.PredefinitoAcquisto)
        Me.Panel1.Controls.Add(Me.PredefinitoAcquistoIvato)
        Me.Panel1.Location = New System.Drawing.Point(158, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(170, 21)

    End Sub
End Class
