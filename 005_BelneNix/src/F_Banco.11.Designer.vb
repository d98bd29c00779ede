Partial Class F_Banco
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Banco))
        Me.Label91.Size = New System.Drawing.Size(491, 15)
        Me.Label91.TabIndex = 205
        Me.Label91.Text = "Parametri del documento creato dal banco"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.MetodoDiComunicazione)
        Me.GroupBox43.Controls.Add(Me.Label14)
        Me.GroupBox43.Controls.Add(Me.IP)
        Me.GroupBox43.Controls.Add(Me.Label22)
        Me.GroupBox43.Controls.Add(Me.PortaTCPIP)
        Me.GroupBox43.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBox43.Location = New System.Drawing.Point(6, 178)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(241, 80)
        Me.GroupBox43.TabIndex = 401
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "Metodo di comunicazione"
        '
        'MetodoDiComunicazione
        '
        Me.MetodoDiComunicazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MetodoDiComunicazione.FormattingEnabled = True
        Me.MetodoDiComunicazione.Items.AddRange(New Object() {"Seriale (Xon / Xoff)", "TCP / IP (Xon / Xoff)", "EPSON FP 81II RT"})
        Me.MetodoDiComunicazione.Location = New System.Drawing.Point(6, 20)
        Me.MetodoDiComunicazione.Name = "MetodoDiComunicazione"
        Me.MetodoDiComunicazione.Size = New System.Drawing.Size(229, 23)
        Me.MetodoDiComunicazione.TabIndex = 402
        Me.MetodoDiComunicazione.TabStop = False
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(6, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 15)
        Me.Label14.TabIndex = 403
        Me.Label14.Text = "IP:"
        '
        'IP
        '
        Me.IP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IP.Location = New System.Drawing.Point(31, 47)
        Me.IP.Name = "IP"
        Me.IP.Size = New System.Drawing.Size(110, 21)
        Me.IP.TabIndex = 404
        Me.IP.TabStop = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(145, 50)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 15)
        Me.Label22.TabIndex = 405
        Me.Label22.Text = "Porta:"
        '
        'PortaTCPIP
        '
        Me.PortaTCPIP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortaTCPIP.FormattingEnabled = True
        Me.PortaTCPIP.Items.AddRange(New Object() {"9100"})
        Me.PortaTCPIP.Location = New System.Drawing.Point(185, 47)
        Me.PortaTCPIP.Name = "PortaTCPIP"
        Me.PortaTCPIP.Size = New System.Drawing.Size(50, 23)
        Me.PortaTCPIP.TabIndex = 406
        Me.PortaTCPIP.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(6, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 15)
        Me.Label10.TabIndex = 407
        Me.Label10.Text = "Porta:"
        '
        'Porta
        '
        Me.Porta.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Porta.FormattingEnabled = True
        Me.Porta.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6", "COM7", "COM8", "COM9"})
        Me.Porta.Location = New System.Drawing.Point(110, 20)
        Me.Porta.Name = "Porta"
        Me.Porta.Size = New System.Drawing.Size(137, 23)
        Me.Porta.TabIndex = 408
        Me.Porta.TabStop = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(6, 49)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 15)
        Me.Label9.TabIndex = 409
        Me.Label9.Text = "Baud rate:"
        '
        'BaudRate
        '
        Me.BaudRate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BaudRate.FormattingEnabled = True
        Me.BaudRate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        Me.BaudRate.Location = New System.Drawing.Point(110, 46)
        Me.BaudRate.Name = "BaudRate"
        Me.BaudRate.Size = New System.Drawing.Size(137, 23)
        Me.BaudRate.TabIndex = 410
        Me.BaudRate.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(6, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 15)
        Me.Label2.TabIndex = 411
        Me.Label2.Text = "Parità:"
        '
        'Parita
        '
        Me.Parita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Parita.FormattingEnabled = True
        Me.Parita.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        Me.Parita.Location = New System.Drawing.Point(110, 72)
        Me.Parita.Name = "Parita"
        Me.Parita.Size = New System.Drawing.Size(137, 23)
        Me.Parita.TabIndex = 412
        Me.Parita.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(6, 101)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 15)
        Me.Label6.TabIndex = 413
        Me.Label6.Text = "Data bit:"
        '
        'DataBit
        '
        Me.DataBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataBit.FormattingEnabled = True
        Me.DataBit.Items.AddRange(New Object() {"5", "6", "7", "8"})
        Me.DataBit.Location = New System.Drawing.Point(110, 98)
        Me.DataBit.Name = "DataBit"
        Me.DataBit.Size = New System.Drawing.Size(137, 23)
        Me.DataBit.TabIndex = 414
        Me.DataBit.TabStop = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(6, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 15)
        Me.Label7.TabIndex = 415
        Me.Label7.Text = "Stop bit:"
        '
        'StopBit
        '
        Me.StopBit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StopBit.FormattingEnabled = True
        Me.StopBit.Items.AddRange(New Object() {"One", "Two", "OnePointFive"})
        Me.StopBit.Location = New System.Drawing.Point(110, 124)
        Me.StopBit.Name = "StopBit"
        Me.StopBit.Size = New System.Drawing.Size(137, 23)
        Me.StopBit.TabIndex = 416
        Me.StopBit.TabStop = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(6, 153)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 15)
        Me.Label8.TabIndex = 417
        Me.Label8.Text = "Controllo flusso:"
        '
        'SlowControl
        '
        Me.SlowControl.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SlowControl.FormattingEnabled = True
        Me.SlowControl.Items.AddRange(New Object() {"None", "XOnXOff", "RequestToSend", "RequestToSendXOnXOff"})
        Me.SlowControl.Location = New System.Drawing.Point(110, 150)
        Me.SlowControl.Name = "SlowControl"
        Me.SlowControl.Size = New System.Drawing.Size(137, 23)
        Me.SlowControl.TabIndex = 418
        Me.SlowControl.TabStop = False
        '
        'IndiceCliente
        '
        Me.IndiceCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndiceCliente.Location = New System.Drawing.Point(6, 264)
        Me.IndiceCliente.Name = "IndiceCliente"
        Me.IndiceCliente.Size = New System.Drawing.Size(60, 21)
        Me.IndiceCliente.TabIndex = 419
        Me.IndiceCliente.TabStop = False
        '
        'CodiceCliente
        '
        Me.CodiceCliente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceCliente.Location = New System.Drawing.Point(70, 264)
        Me.CodiceCliente.Name = "CodiceCliente"
        Me.CodiceCliente.Size = New System.Drawing.Size(177, 21)
        Me.CodiceCliente.TabIndex = 420
        Me.CodiceCliente.TabStop = False
        '
        'Sconto1Anagrafica
        '
        Me.Sconto1Anagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sconto1Anagrafica.Location = New System.Drawing.Point(6, 290)
        Me.Sconto1Anagrafica.Name = "Sconto1Anagrafica"
        Me.Sconto1Anagrafica.Size = New System.Drawing.Size(60, 21)
        Me.Sconto1Anagrafica.TabIndex = 421
        Me.Sconto1Anagrafica.TabStop = False
        '
        'Sconto2Anagrafica
        '
        Me.Sconto2Anagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sconto2Anagrafica.Location = New System.Drawing.Point(70, 290)
        Me.Sconto2Anagrafica.Name = "Sconto2Anagrafica"
        Me.Sconto2Anagrafica.Size = New System.Drawing.Size(60, 21)
        Me.Sconto2Anagrafica.TabIndex = 422
        Me.Sconto2Anagrafica.TabStop = False
        '
        'ScontoTEXTAnagrafica
        '
        Me.ScontoTEXTAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScontoTEXTAnagrafica.Location = New System.Drawing.Point(134, 290)
        Me.ScontoTEXTAnagrafica.Name = "ScontoTEXTAnagrafica"
        Me.ScontoTEXTAnagrafica.Size = New System.Drawing.Size(113, 21)
        Me.ScontoTEXTAnagrafica.TabIndex = 423
        Me.ScontoTEXTAnagrafica.TabStop = False
        '
        'ListinoAnagrafica
        '
        Me.ListinoAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoAnagrafica.FormattingEnabled = True
        Me.ListinoAnagrafica.Location = New System.Drawing.Point(6, 316)
        Me.ListinoAnagrafica.Name = "ListinoAnagrafica"
        Me.ListinoAnagrafica.Size = New System.Drawing.Size(124, 23)
        Me.ListinoAnagrafica.TabIndex = 424
        Me.ListinoAnagrafica.TabStop = False
        '
        'QuantitaDaInserire
        '
        Me.QuantitaDaInserire.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantitaDaInserire.Location = New System.Drawing.Point(134, 316)
        Me.QuantitaDaInserire.Name = "QuantitaDaInserire"
        Me.QuantitaDaInserire.Size = New System.Drawing.Size(113, 21)
        Me.QuantitaDaInserire.TabIndex = 425
        Me.QuantitaDaInserire.TabStop = False
        '
        'GrigliaIvaDocumento
        '
        Me.GrigliaIvaDocumento.AllowUserToAddRows = False
        Me.GrigliaIvaDocumento.AllowUserToDeleteRows = False
        Me.GrigliaIvaDocumento.AllowUserToResizeRows = False
        Me.GrigliaIvaDocumento.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaIvaDocumento.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrigliaIvaDocumento.Location = New System.Drawing.Point(253, 268)
        Me.GrigliaIvaDocumento.Name = "GrigliaIvaDocumento"
        Me.GrigliaIvaDocumento.ReadOnly = True
        Me.GrigliaIvaDocumento.RowHeadersVisible = False
        Me.GrigliaIvaDocumento.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaIvaDocumento.Size = New System.Drawing.Size(384, 108)
        Me.GrigliaIvaDocumento.TabIndex = 426
        Me.GrigliaIvaDocumento.TabStop = False
        '
        'Azzera
        '
        Me.Azzera.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Azzera.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Azzera.Location = New System.Drawing.Point(6, 8)
        Me.Azzera.Name = "Azzera"
        Me.Azzera.Size = New System.Drawing.Size(126, 32)
        Me.Azzera.TabIndex = 427
        Me.Azzera.TabStop = False
        Me.Azzera.Text = "Chiusura"
        Me.Azzera.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Azzera.UseVisualStyleBackColor = True
        Me.Azzera.Visible = False
        '
        'ApriCassetto
        '
        Me.ApriCassetto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriCassetto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriCassetto.Location = New System.Drawing.Point(136, 8)
        Me.ApriCassetto.Name = "ApriCassetto"
        Me.ApriCassetto.Size = New System.Drawing.Size(115, 32)
        Me.ApriCassetto.TabIndex = 428
        Me.ApriCassetto.TabStop = False
        Me.ApriCassetto.Text = "Apri cassetto"
        Me.ApriCassetto.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ApriCassetto.UseVisualStyleBackColor = True
        '
        'GroupBoxGriglia
        '
        Me.GroupBoxGriglia.Controls.Add(Me.Display)
        Me.GroupBoxGriglia.Controls.Add(Me.DocumentoDiRiferimento)
        Me.GroupBoxGriglia.Location = New System.Drawing.Point(5, 132)
        Me.GroupBoxGriglia.Name = "GroupBoxGriglia"
        Me.GroupBoxGriglia.Size = New System.Drawing.Size(450, 85)
        Me.GroupBoxGriglia.TabIndex = 429
        Me.GroupBoxGriglia.TabStop = False
        '
        'DocumentoDiRiferimento
        '
        Me.DocumentoDiRiferimento.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DocumentoDiRiferimento.Location = New System.Drawing.Point(10, 20)
        Me.DocumentoDiRiferimento.Name = "DocumentoDiRiferimento"
        Me.DocumentoDiRiferimento.Size = New System.Drawing.Size(100, 21)
        Me.DocumentoDiRiferimento.TabIndex = 430
        Me.DocumentoDiRiferimento.TabStop = False
        Me.DocumentoDiRiferimento.Visible = False
        '
        'Display
        '
        Me.Display.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Display.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Display.Controls.Add(Me.Riga2Display)
        Me.Display.Controls.Add(Me.Riga1Display)
        Me.Display.Location = New System.Drawing.Point(6, 12)
        Me.Display.Name = "Display"
        Me.Display.Size = New System.Drawing.Size(438, 68)
        Me.Display.TabIndex = 431
        '
        'Riga1Display
        '
        Me.Riga1Display.BackColor = System.Drawing.Color.Transparent
        Me.Riga1Display.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga1Display.ForeColor = System.Drawing.Color.Lime
        Me.Riga1Display.Location = New System.Drawing.Point(3, 2)
        Me.Riga1Display.Name = "Riga1Display"
        Me.Riga1Display.Size = New System.Drawing.Size(428, 26)
        Me.Riga1Display.TabIndex = 432
        Me.Riga1Display.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Riga2Display
        '
        Me.Riga2Display.BackColor = System.Drawing.Color.Transparent
        Me.Riga2Display.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Riga2Display.ForeColor = System.Drawing.Color.Lime
        Me.Riga2Display.Location = New System.Drawing.Point(3, 30)
        Me.Riga2Display.Name = "Riga2Display"
        Me.Riga2Display.Size = New System.Drawing.Size(428, 32)
        Me.Riga2Display.TabIndex = 433
        Me.Riga2Display.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxComandi
        '
        Me.GroupBoxComandi.Controls.Add(Me.Tasto7)
        Me.GroupBoxComandi.Controls.Add(Me.Tasto8)
        Me.GroupBoxComandi.Controls.Add(Me.Tasto9)
        Me.GroupBoxComandi.Controls.Add(Me.CL)
        Me.GroupBoxComandi.Controls.Add(Me.BackSpace)
        Me.GroupBoxComandi.Controls.Add(Me.Sconto)
        Me.GroupBoxComandi.Controls.Add(Me.Abbuono)
        Me.GroupBoxComandi.Controls.Add(Me.Tasto4)
        Me.GroupBoxComandi.Controls.Add(Me.Tasto5)
        Me.GroupBoxComandi.Controls.Add(Me.Tasto6)
        Me.GroupBoxComandi.Controls.Add(Me.X)
        Me.GroupBoxComandi.Controls.Add(Me.Seriale)
        Me.GroupBoxComandi.Controls.Add(Me.ModificaQuantitaRiga)
        Me.GroupBoxComandi.Controls.Add(Me.ModificaPrezzoRiga)
        Me.GroupBoxComandi.Controls.Add(Me.Tasto1)
        Me.GroupBoxComandi.Controls.Add(Me.Tasto2)
        Me.GroupBoxComandi.Controls.Add(Me.Tasto3)
        Me.GroupBoxComandi.Controls.Add(Me.AnnullaScontrino)
        Me.GroupBoxComandi.Controls.Add(Me.ApriMagazzino)
        Me.GroupBoxComandi.Controls.Add(Me.Reso)
        Me.GroupBoxComandi.Controls.Add(Me.Button1)
        Me.GroupBoxComandi.Controls.Add(Me.Tasto0)
        Me.GroupBoxComandi.Controls.Add(Me.TastoVirgola)
        Me.GroupBoxComandi.Controls.Add(Me.Codice)
        Me.GroupBoxComandi.Controls.Add(Me.SubTotale)
        Me.GroupBoxComandi.Location = New System.Drawing.Point(5, 503)
        Me.GroupBoxComandi.Name = "GroupBoxComandi"
        Me.GroupBoxComandi.Size = New System.Drawing.Size(450, 208)
        Me.GroupBoxComandi.TabIndex = 434
        Me.GroupBoxComandi.TabStop = False
        '
        'Tasto7
        '
        Me.Tasto7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto7.Location = New System.Drawing.Point(6, 14)
        Me.Tasto7.Name = "Tasto7"
        Me.Tasto7.Size = New System.Drawing.Size(60, 46)
        Me.Tasto7.TabIndex = 435
        Me.Tasto7.TabStop = False
        Me.Tasto7.Text = "7"
        Me.Tasto7.UseVisualStyleBackColor = True
        '
        'Tasto8
        '
        Me.Tasto8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto8.Location = New System.Drawing.Point(68, 14)
        Me.Tasto8.Name = "Tasto8"
        Me.Tasto8.Size = New System.Drawing.Size(60, 46)
        Me.Tasto8.TabIndex = 436
        Me.Tasto8.TabStop = False
        Me.Tasto8.Text = "8"
        Me.Tasto8.UseVisualStyleBackColor = True
        '
        'Tasto9
        '
        Me.Tasto9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto9.Location = New System.Drawing.Point(130, 14)
        Me.Tasto9.Name = "Tasto9"
        Me.Tasto9.Size = New System.Drawing.Size(60, 46)
        Me.Tasto9.TabIndex = 437
        Me.Tasto9.TabStop = False
        Me.Tasto9.Text = "9"
        Me.Tasto9.UseVisualStyleBackColor = True
        '
        'CL
        '
        Me.CL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CL.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CL.Location = New System.Drawing.Point(192, 14)
        Me.CL.Name = "CL"
        Me.CL.Size = New System.Drawing.Size(60, 46)
        Me.CL.TabIndex = 438
        Me.CL.TabStop = False
        Me.CL.Text = "C"
        Me.CL.UseVisualStyleBackColor = True
        '
        'BackSpace
        '
        Me.BackSpace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BackSpace.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackSpace.Location = New System.Drawing.Point(254, 14)
        Me.BackSpace.Name = "BackSpace"
        Me.BackSpace.Size = New System.Drawing.Size(60, 46)
        Me.BackSpace.TabIndex = 439
        Me.BackSpace.TabStop = False
        Me.BackSpace.Text = "<-"
        Me.BackSpace.UseVisualStyleBackColor = True
        '
        'Sconto
        '
        Me.Sconto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Sconto.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sconto.Location = New System.Drawing.Point(316, 14)
        Me.Sconto.Name = "Sconto"
        Me.Sconto.Size = New System.Drawing.Size(60, 46)
        Me.Sconto.TabIndex = 440
        Me.Sconto.TabStop = False
        Me.Sconto.Text = "Sconto %"
        Me.Sconto.UseVisualStyleBackColor = True
        '
        'Abbuono
        '
        Me.Abbuono.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Abbuono.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Abbuono.Location = New System.Drawing.Point(378, 14)
        Me.Abbuono.Name = "Abbuono"
        Me.Abbuono.Size = New System.Drawing.Size(60, 46)
        Me.Abbuono.TabIndex = 441
        Me.Abbuono.TabStop = False
        Me.Abbuono.Text = "Abbuono"
        Me.Abbuono.UseVisualStyleBackColor = True
        '
        'Tasto4
        '
        Me.Tasto4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto4.Location = New System.Drawing.Point(6, 62)
        Me.Tasto4.Name = "Tasto4"
        Me.Tasto4.Size = New System.Drawing.Size(60, 46)
        Me.Tasto4.TabIndex = 442
        Me.Tasto4.TabStop = False
        Me.Tasto4.Text = "4"
        Me.Tasto4.UseVisualStyleBackColor = True
        '
        'Tasto5
        '
        Me.Tasto5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto5.Location = New System.Drawing.Point(68, 62)
        Me.Tasto5.Name = "Tasto5"
        Me.Tasto5.Size = New System.Drawing.Size(60, 46)
        Me.Tasto5.TabIndex = 443
        Me.Tasto5.TabStop = False
        Me.Tasto5.Text = "5"
        Me.Tasto5.UseVisualStyleBackColor = True
        '
        'Tasto6
        '
        Me.Tasto6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto6.Location = New System.Drawing.Point(130, 62)
        Me.Tasto6.Name = "Tasto6"
        Me.Tasto6.Size = New System.Drawing.Size(60, 46)
        Me.Tasto6.TabIndex = 444
        Me.Tasto6.TabStop = False
        Me.Tasto6.Text = "6"
        Me.Tasto6.UseVisualStyleBackColor = True
        '
        'X
        '
        Me.X.Cursor = System.Windows.Forms.Cursors.Hand
        Me.X.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.X.Location = New System.Drawing.Point(192, 62)
        Me.X.Name = "X"
        Me.X.Size = New System.Drawing.Size(60, 46)
        Me.X.TabIndex = 445
        Me.X.TabStop = False
        Me.X.Text = "X"
        Me.X.UseVisualStyleBackColor = True
        '
        'Seriale
        '
        Me.Seriale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Seriale.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Seriale.Location = New System.Drawing.Point(254, 62)
        Me.Seriale.Name = "Seriale"
        Me.Seriale.Size = New System.Drawing.Size(60, 46)
        Me.Seriale.TabIndex = 446
        Me.Seriale.TabStop = False
        Me.Seriale.Text = "Seriale"
        Me.Seriale.Enabled = False
        Me.Seriale.UseVisualStyleBackColor = True
        '
        'ModificaQuantitaRiga
        '
        Me.ModificaQuantitaRiga.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ModificaQuantitaRiga.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModificaQuantitaRiga.Location = New System.Drawing.Point(316, 62)
        Me.ModificaQuantitaRiga.Name = "ModificaQuantitaRiga"
        Me.ModificaQuantitaRiga.Size = New System.Drawing.Size(60, 46)
        Me.ModificaQuantitaRiga.TabIndex = 447
        Me.ModificaQuantitaRiga.TabStop = False
        Me.ModificaQuantitaRiga.Text = "Modifica Q.tà"
        Me.ModificaQuantitaRiga.Enabled = False
        Me.ModificaQuantitaRiga.UseVisualStyleBackColor = True
        '
        'ModificaPrezzoRiga
        '
        Me.ModificaPrezzoRiga.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ModificaPrezzoRiga.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModificaPrezzoRiga.Location = New System.Drawing.Point(378, 62)
        Me.ModificaPrezzoRiga.Name = "ModificaPrezzoRiga"
        Me.ModificaPrezzoRiga.Size = New System.Drawing.Size(60, 46)
        Me.ModificaPrezzoRiga.TabIndex = 448
        Me.ModificaPrezzoRiga.TabStop = False
        Me.ModificaPrezzoRiga.Text = "Modifica Prezzo"
        Me.ModificaPrezzoRiga.Enabled = False
        Me.ModificaPrezzoRiga.UseVisualStyleBackColor = True
        '
        'Tasto1
        '
        Me.Tasto1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto1.Location = New System.Drawing.Point(6, 110)
        Me.Tasto1.Name = "Tasto1"
        Me.Tasto1.Size = New System.Drawing.Size(60, 46)
        Me.Tasto1.TabIndex = 449
        Me.Tasto1.TabStop = False
        Me.Tasto1.Text = "1"
        Me.Tasto1.UseVisualStyleBackColor = True
        '
        'Tasto2
        '
        Me.Tasto2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto2.Location = New System.Drawing.Point(68, 110)
        Me.Tasto2.Name = "Tasto2"
        Me.Tasto2.Size = New System.Drawing.Size(60, 46)
        Me.Tasto2.TabIndex = 450
        Me.Tasto2.TabStop = False
        Me.Tasto2.Text = "2"
        Me.Tasto2.UseVisualStyleBackColor = True
        '
        'Tasto3
        '
        Me.Tasto3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto3.Location = New System.Drawing.Point(130, 110)
        Me.Tasto3.Name = "Tasto3"
        Me.Tasto3.Size = New System.Drawing.Size(60, 46)
        Me.Tasto3.TabIndex = 451
        Me.Tasto3.TabStop = False
        Me.Tasto3.Text = "3"
        Me.Tasto3.UseVisualStyleBackColor = True
        '
        'AnnullaScontrino
        '
        Me.AnnullaScontrino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AnnullaScontrino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnullaScontrino.Location = New System.Drawing.Point(192, 110)
        Me.AnnullaScontrino.Name = "AnnullaScontrino"
        Me.AnnullaScontrino.Size = New System.Drawing.Size(60, 46)
        Me.AnnullaScontrino.TabIndex = 452
        Me.AnnullaScontrino.TabStop = False
        Me.AnnullaScontrino.Text = "Annulla"
        Me.AnnullaScontrino.Enabled = False
        Me.AnnullaScontrino.UseVisualStyleBackColor = True
        '
        'ApriMagazzino
        '
        Me.ApriMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ApriMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApriMagazzino.Location = New System.Drawing.Point(254, 110)
        Me.ApriMagazzino.Name = "ApriMagazzino"
        Me.ApriMagazzino.Size = New System.Drawing.Size(60, 46)
        Me.ApriMagazzino.TabIndex = 453
        Me.ApriMagazzino.TabStop = False
        Me.ApriMagazzino.Text = "Magazzino (F4)"
        Me.ApriMagazzino.UseVisualStyleBackColor = True
        '
        'Reso
        '
        Me.Reso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Reso.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Reso.Location = New System.Drawing.Point(316, 110)
        Me.Reso.Name = "Reso"
        Me.Reso.Size = New System.Drawing.Size(60, 46)
        Me.Reso.TabIndex = 454
        Me.Reso.TabStop = False
        Me.Reso.Text = "Reso"
        Me.Reso.UseVisualStyleBackColor = True
        Me.Reso.Visible = False
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(378, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 46)
        Me.Button1.TabIndex = 455
        Me.Button1.TabStop = False
        Me.Button1.Text = ""
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Tasto0
        '
        Me.Tasto0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Tasto0.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tasto0.Location = New System.Drawing.Point(6, 158)
        Me.Tasto0.Name = "Tasto0"
        Me.Tasto0.Size = New System.Drawing.Size(60, 46)
        Me.Tasto0.TabIndex = 456
        Me.Tasto0.TabStop = False
        Me.Tasto0.Text = "0"
        Me.Tasto0.UseVisualStyleBackColor = True
        '
        'TastoVirgola
        '
        Me.TastoVirgola.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TastoVirgola.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TastoVirgola.Location = New System.Drawing.Point(68, 158)
        Me.TastoVirgola.Name = "TastoVirgola"
        Me.TastoVirgola.Size = New System.Drawing.Size(60, 46)
        Me.TastoVirgola.TabIndex = 457
        Me.TastoVirgola.TabStop = False
        Me.TastoVirgola.Text = ","
        Me.TastoVirgola.UseVisualStyleBackColor = True
        '
        'Codice
        '
        Me.Codice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Codice.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Codice.Location = New System.Drawing.Point(130, 158)
        Me.Codice.Name = "Codice"
        Me.Codice.Size = New System.Drawing.Size(122, 46)
        Me.Codice.TabIndex = 458
        Me.Codice.TabStop = False
        Me.Codice.Text = "Invio"
        Me.Codice.UseVisualStyleBackColor = True
        '
        'SubTotale
        '
        Me.SubTotale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SubTotale.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SubTotale.Location = New System.Drawing.Point(254, 158)
        Me.SubTotale.Name = "SubTotale"
        Me.SubTotale.Size = New System.Drawing.Size(184, 46)
        Me.SubTotale.TabIndex = 459
        Me.SubTotale.TabStop = False
        Me.SubTotale.Text = "SubTotale"
        Me.SubTotale.Enabled = False
        Me.SubTotale.UseVisualStyleBackColor = True
        '
        'GroupBoxRigheScontrino
        '
        Me.GroupBoxRigheScontrino.Controls.Add(Me.GroupBoxComando)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.RigheScontrino)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.TotaleScontrino)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.TotaleArticoliScontrino)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.ListinoInUso)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.TotaleIvaScontrino)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.GruppoNumerazioneDocumentoDaCreare)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.TipoDocumentoDaCreare)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.DataDocumentoDaCreare)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.SerieDocumentoDaCreare)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.NumeroDocumentoDaCreare)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.CodiceDocumentoDaCreare)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.RigaSelezionata)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.PulsantePerImmagine)
        Me.GroupBoxRigheScontrino.Controls.Add(Me.ImmagineNoImage)
        Me.GroupBoxRigheScontrino.Location = New System.Drawing.Point(5, 247)
        Me.GroupBoxRigheScontrino.Name = "GroupBoxRigheScontrino"
        Me.GroupBoxRigheScontrino.Size = New System.Drawing.Size(450, 256)
        Me.GroupBoxRigheScontrino.TabIndex = 460
        Me.GroupBoxRigheScontrino.TabStop = False
        '
        'GruppoNumerazioneDocumentoDaCreare
        '
        Me.GruppoNumerazioneDocumentoDaCreare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GruppoNumerazioneDocumentoDaCreare.Location = New System.Drawing.Point(10, 40)
        Me.GruppoNumerazioneDocumentoDaCreare.Name = "GruppoNumerazioneDocumentoDaCreare"
        Me.GruppoNumerazioneDocumentoDaCreare.Size = New System.Drawing.Size(90, 21)
        Me.GruppoNumerazioneDocumentoDaCreare.TabIndex = 461
        Me.GruppoNumerazioneDocumentoDaCreare.TabStop = False
        Me.GruppoNumerazioneDocumentoDaCreare.Visible = False
        '
        'TipoDocumentoDaCreare
        '
        Me.TipoDocumentoDaCreare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoDocumentoDaCreare.Location = New System.Drawing.Point(110, 40)
        Me.TipoDocumentoDaCreare.Name = "TipoDocumentoDaCreare"
        Me.TipoDocumentoDaCreare.Size = New System.Drawing.Size(90, 21)
        Me.TipoDocumentoDaCreare.TabIndex = 462
        Me.TipoDocumentoDaCreare.TabStop = False
        Me.TipoDocumentoDaCreare.Visible = False
        '
        'DataDocumentoDaCreare
        '
        Me.DataDocumentoDaCreare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataDocumentoDaCreare.Location = New System.Drawing.Point(210, 40)
        Me.DataDocumentoDaCreare.Name = "DataDocumentoDaCreare"
        Me.DataDocumentoDaCreare.Size = New System.Drawing.Size(90, 21)
        Me.DataDocumentoDaCreare.TabIndex = 463
        Me.DataDocumentoDaCreare.TabStop = False
        Me.DataDocumentoDaCreare.Visible = False
        '
        'SerieDocumentoDaCreare
        '
        Me.SerieDocumentoDaCreare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SerieDocumentoDaCreare.Location = New System.Drawing.Point(310, 40)
        Me.SerieDocumentoDaCreare.Name = "SerieDocumentoDaCreare"
        Me.SerieDocumentoDaCreare.Size = New System.Drawing.Size(90, 21)
        Me.SerieDocumentoDaCreare.TabIndex = 464
        Me.SerieDocumentoDaCreare.TabStop = False
        Me.SerieDocumentoDaCreare.Visible = False
        '
        'NumeroDocumentoDaCreare
        '
        Me.NumeroDocumentoDaCreare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumeroDocumentoDaCreare.Location = New System.Drawing.Point(10, 70)
        Me.NumeroDocumentoDaCreare.Name = "NumeroDocumentoDaCreare"
        Me.NumeroDocumentoDaCreare.Size = New System.Drawing.Size(90, 21)
        Me.NumeroDocumentoDaCreare.TabIndex = 465
        Me.NumeroDocumentoDaCreare.TabStop = False
        Me.NumeroDocumentoDaCreare.Visible = False
        '
        'CodiceDocumentoDaCreare
        '
        Me.CodiceDocumentoDaCreare.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceDocumentoDaCreare.Location = New System.Drawing.Point(110, 70)
        Me.CodiceDocumentoDaCreare.Name = "CodiceDocumentoDaCreare"
        Me.CodiceDocumentoDaCreare.Size = New System.Drawing.Size(90, 21)
        Me.CodiceDocumentoDaCreare.TabIndex = 466
        Me.CodiceDocumentoDaCreare.TabStop = False
        Me.CodiceDocumentoDaCreare.Visible = False
        '
        'RigaSelezionata
        '
        Me.RigaSelezionata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RigaSelezionata.Location = New System.Drawing.Point(210, 70)
        Me.RigaSelezionata.Name = "RigaSelezionata"
        Me.RigaSelezionata.Size = New System.Drawing.Size(90, 21)
        Me.RigaSelezionata.TabIndex = 467
        Me.RigaSelezionata.TabStop = False
        Me.RigaSelezionata.Visible = False
        '
        'TotaleIvaScontrino
        '
        Me.TotaleIvaScontrino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleIvaScontrino.Location = New System.Drawing.Point(310, 70)
        Me.TotaleIvaScontrino.Name = "TotaleIvaScontrino"
        Me.TotaleIvaScontrino.Size = New System.Drawing.Size(90, 21)
        Me.TotaleIvaScontrino.TabIndex = 468
        Me.TotaleIvaScontrino.TabStop = False
        Me.TotaleIvaScontrino.Visible = False
        '
        'ImmagineNoImage
        '
        Me.ImmagineNoImage.Image = CType(resources.GetObject("ImmagineNoImage.Image"), System.Drawing.Image)
        Me.ImmagineNoImage.Location = New System.Drawing.Point(10, 110)
        Me.ImmagineNoImage.Name = "ImmagineNoImage"
        Me.ImmagineNoImage.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineNoImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineNoImage.TabIndex = 469
        Me.ImmagineNoImage.TabStop = False
        Me.ImmagineNoImage.Visible = False
        '
        'PulsantePerImmagine
        '
        Me.PulsantePerImmagine.Image = CType(resources.GetObject("PulsantePerImmagine.Image"), System.Drawing.Image)
        Me.PulsantePerImmagine.Location = New System.Drawing.Point(70, 110)
        Me.PulsantePerImmagine.Name = "PulsantePerImmagine"
        Me.PulsantePerImmagine.Size = New System.Drawing.Size(30, 30)
        Me.PulsantePerImmagine.TabIndex = 470
        Me.PulsantePerImmagine.TabStop = False
        Me.PulsantePerImmagine.UseVisualStyleBackColor = True
        Me.PulsantePerImmagine.Visible = False
        '
        'GroupBoxComando
        '
        Me.GroupBoxComando.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBoxComando.Controls.Add(Me.ConfermaComando)
        Me.GroupBoxComando.Controls.Add(Me.Comando)
        Me.GroupBoxComando.Location = New System.Drawing.Point(2, 216)
        Me.GroupBoxComando.Name = "GroupBoxComando"
        Me.GroupBoxComando.Size = New System.Drawing.Size(446, 38)
        Me.GroupBoxComando.TabIndex = 471
        Me.GroupBoxComando.TabStop = False
        Me.GroupBoxComando.Visible = False
        '
        'Comando
        '
        Me.Comando.BackColor = System.Drawing.Color.White
        Me.Comando.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comando.Location = New System.Drawing.Point(6, 9)
        Me.Comando.Name = "Comando"
        Me.Comando.ReadOnly = True
        Me.Comando.Size = New System.Drawing.Size(360, 26)
        Me.Comando.TabIndex = 472
        Me.Comando.TabStop = False
        Me.Comando.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ConfermaComando
        '
        Me.ConfermaComando.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfermaComando.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfermaComando.Location = New System.Drawing.Point(370, 7)
        Me.ConfermaComando.Name = "ConfermaComando"
        Me.ConfermaComando.Size = New System.Drawing.Size(70, 29)
        Me.ConfermaComando.TabIndex = 473
        Me.ConfermaComando.TabStop = False
        Me.ConfermaComando.Text = "OK"
        Me.ConfermaComando.UseVisualStyleBackColor = True
        '
        'TotaleArticoliScontrino
        '
        Me.TotaleArticoliScontrino.BackColor = System.Drawing.Color.White
        Me.TotaleArticoliScontrino.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TotaleArticoliScontrino.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleArticoliScontrino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TotaleArticoliScontrino.Location = New System.Drawing.Point(8, 222)
        Me.TotaleArticoliScontrino.Name = "TotaleArticoliScontrino"
        Me.TotaleArticoliScontrino.ReadOnly = True
        Me.TotaleArticoliScontrino.Size = New System.Drawing.Size(120, 19)
        Me.TotaleArticoliScontrino.TabIndex = 474
        Me.TotaleArticoliScontrino.TabStop = False
        Me.TotaleArticoliScontrino.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'ListinoInUso
        '
        Me.ListinoInUso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoInUso.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoInUso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListinoInUso.Location = New System.Drawing.Point(132, 220)
        Me.ListinoInUso.Name = "ListinoInUso"
        Me.ListinoInUso.Size = New System.Drawing.Size(130, 24)
        Me.ListinoInUso.TabIndex = 475
        Me.ListinoInUso.Text = "Listino ..."
        Me.ListinoInUso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TotaleScontrino
        '
        Me.TotaleScontrino.BackColor = System.Drawing.Color.White
        Me.TotaleScontrino.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TotaleScontrino.Font = New System.Drawing.Font("Arial", 18!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotaleScontrino.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TotaleScontrino.Location = New System.Drawing.Point(266, 217)
        Me.TotaleScontrino.Name = "TotaleScontrino"
        Me.TotaleScontrino.ReadOnly = True
        Me.TotaleScontrino.Size = New System.Drawing.Size(178, 29)
        Me.TotaleScontrino.TabIndex = 476
        Me.TotaleScontrino.TabStop = False
        Me.TotaleScontrino.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RigheScontrino
        '
        Me.RigheScontrino.AllowUserToAddRows = False
        Me.RigheScontrino.AllowUserToDeleteRows = False
        Me.RigheScontrino.AllowUserToResizeRows = False
        Me.RigheScontrino.BackgroundColor = System.Drawing.Color.White
        Me.RigheScontrino.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.RigheScontrino.Location = New System.Drawing.Point(6, 14)
        Me.RigheScontrino.MultiSelect = False
        Me.RigheScontrino.Name = "RigheScontrino"
        Me.RigheScontrino.ReadOnly = True
        Me.RigheScontrino.RowHeadersVisible = False
        Me.RigheScontrino.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RigheScontrino.Size = New System.Drawing.Size(438, 198)

    End Sub

End Class
