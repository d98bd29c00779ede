Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient


Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

#Region "Corpo Principale"

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configurazioni))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'PermessiDocumentiRicercaAvanzata
        '
        Me.PermessiDocumentiRicercaAvanzata.Location = New System.Drawing.Point(140, 29)
        Me.PermessiDocumentiRicercaAvanzata.Name = "PermessiDocumentiRicercaAvanzata"
        Me.PermessiDocumentiRicercaAvanzata.Size = New System.Drawing.Size(118, 19)
        Me.PermessiDocumentiRicercaAvanzata.TabIndex = 18
        Me.PermessiDocumentiRicercaAvanzata.TabStop = False
        Me.PermessiDocumentiRicercaAvanzata.Text = "Ricerca Avanzata"
        Me.PermessiDocumentiRicercaAvanzata.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label23.Location = New System.Drawing.Point(69, 247)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(270, 14)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "(Importazione Anagrafiche / Articoli, Azzeramento Dati)"
        '
        'PermessiUtility
        '
        Me.PermessiUtility.AutoSize = True
        Me.PermessiUtility.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiUtility.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiUtility.Location = New System.Drawing.Point(16, 245)
        Me.PermessiUtility.Name = "PermessiUtility"
        Me.PermessiUtility.Size = New System.Drawing.Size(57, 19)
        Me.PermessiUtility.TabIndex = 16
        Me.PermessiUtility.TabStop = False
        Me.PermessiUtility.Text = "Utility"
        Me.PermessiUtility.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label16.Location = New System.Drawing.Point(79, 223)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(157, 14)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "(Pagamenti, Banche, Iva ecc...)"
        '
        'PermessiTabelle
        '
        Me.PermessiTabelle.AutoSize = True
        Me.PermessiTabelle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiTabelle.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiTabelle.Location = New System.Drawing.Point(16, 221)
        Me.PermessiTabelle.Name = "PermessiTabelle"
        Me.PermessiTabelle.Size = New System.Drawing.Size(66, 19)
        Me.PermessiTabelle.TabIndex = 7
        Me.PermessiTabelle.TabStop = False
        Me.PermessiTabelle.Text = "Tabelle"
        Me.PermessiTabelle.UseVisualStyleBackColor = True
        '
        'PermessiMagazzino
        '
        Me.PermessiMagazzino.AutoSize = True
        Me.PermessiMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiMagazzino.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiMagazzino.Location = New System.Drawing.Point(16, 126)
        Me.PermessiMagazzino.Name = "PermessiMagazzino"
        Me.PermessiMagazzino.Size = New System.Drawing.Size(86, 19)
        Me.PermessiMagazzino.TabIndex = 6
        Me.PermessiMagazzino.TabStop = False
        Me.PermessiMagazzino.Text = "Magazzino"
        Me.PermessiMagazzino.UseVisualStyleBackColor = True
        '
        'PermessiStatistiche
        '
        Me.PermessiStatistiche.AutoSize = True
        Me.PermessiStatistiche.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiStatistiche.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiStatistiche.Location = New System.Drawing.Point(16, 77)
        Me.PermessiStatistiche.Name = "PermessiStatistiche"
        Me.PermessiStatistiche.Size = New System.Drawing.Size(87, 19)
        Me.PermessiStatistiche.TabIndex = 5
        Me.PermessiStatistiche.TabStop = False
        Me.PermessiStatistiche.Text = "Statistiche"
        Me.PermessiStatistiche.UseVisualStyleBackColor = True
        '
        'PermessiAnagraficheRicercaAvanzata
        '
        Me.PermessiAnagraficheRicercaAvanzata.AutoSize = True
        Me.PermessiAnagraficheRicercaAvanzata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiAnagraficheRicercaAvanzata.Enabled = False
        Me.PermessiAnagraficheRicercaAvanzata.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PermessiAnagraficheRicercaAvanzata.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiAnagraficheRicercaAvanzata.Location = New System.Drawing.Point(140, 53)
        Me.PermessiAnagraficheRicercaAvanzata.Name = "PermessiAnagraficheRicercaAvanzata"
        Me.PermessiAnagraficheRicercaAvanzata.Size = New System.Drawing.Size(118, 19)
        Me.PermessiAnagraficheRicercaAvanzata.TabIndex = 3
        Me.PermessiAnagraficheRicercaAvanzata.TabStop = False
        Me.PermessiAnagraficheRicercaAvanzata.Text = "Ricerca Avanzata"
        Me.PermessiAnagraficheRicercaAvanzata.UseVisualStyleBackColor = True
        '
        'PermessiAnagrafiche
        '
        Me.PermessiAnagrafiche.AutoSize = True
        Me.PermessiAnagrafiche.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiAnagrafiche.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiAnagrafiche.Location = New System.Drawing.Point(16, 53)
        Me.PermessiAnagrafiche.Name = "PermessiAnagrafiche"
        Me.PermessiAnagrafiche.Size = New System.Drawing.Size(95, 19)
        Me.PermessiAnagrafiche.TabIndex = 2
        Me.PermessiAnagrafiche.TabStop = False
        Me.PermessiAnagrafiche.Text = "Anagrafiche"
        Me.PermessiAnagrafiche.UseVisualStyleBackColor = True
        '
        'PermessiScadenzario
        '
        Me.PermessiScadenzario.AutoSize = True
        Me.PermessiScadenzario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiScadenzario.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiScadenzario.Location = New System.Drawing.Point(16, 150)
        Me.PermessiScadenzario.Name = "PermessiScadenzario"
        Me.PermessiScadenzario.Size = New System.Drawing.Size(97, 19)
        Me.PermessiScadenzario.TabIndex = 1
        Me.PermessiScadenzario.TabStop = False
        Me.PermessiScadenzario.Text = "Scadenzario"
        Me.PermessiScadenzario.UseVisualStyleBackColor = True
        '
        'PermessiDocumenti
        '
        Me.PermessiDocumenti.AutoSize = True
        Me.PermessiDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiDocumenti.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiDocumenti.Location = New System.Drawing.Point(16, 29)
        Me.PermessiDocumenti.Name = "PermessiDocumenti"
        Me.PermessiDocumenti.Size = New System.Drawing.Size(87, 19)
        Me.PermessiDocumenti.TabIndex = 0
        Me.PermessiDocumenti.TabStop = False
        Me.PermessiDocumenti.Text = "Documenti"
        Me.PermessiDocumenti.UseVisualStyleBackColor = True
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 17)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(595, 326)
        Me.ShapeContainer1.TabIndex = 4
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.BorderColor = System.Drawing.Color.Gray
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 375
        Me.LineShape3.X2 = 588
        Me.LineShape3.Y1 = 248
        Me.LineShape3.Y2 = 248
        '
        'LineShape2
        '
        Me.LineShape2.BorderColor = System.Drawing.Color.Gray
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 75
        Me.LineShape2.X2 = 180
        Me.LineShape2.Y1 = 20
        Me.LineShape2.Y2 = 20
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.Gray
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 74
        Me.LineShape1.X2 = 179
        Me.LineShape1.Y1 = 44
        Me.LineShape1.Y2 = 44
        '
        'PercorsoImmagineUtente
        '
        Me.PercorsoImmagineUtente.Location = New System.Drawing.Point(10, 34)
        Me.PercorsoImmagineUtente.Name = "PercorsoImmagineUtente"
        Me.PercorsoImmagineUtente.Size = New System.Drawing.Size(70, 21)
        Me.PercorsoImmagineUtente.TabIndex = 17
        Me.PercorsoImmagineUtente.Visible = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Attivo)
        Me.GroupBox9.Controls.Add(Me.Label8)
        Me.GroupBox9.Location = New System.Drawing.Point(471, 105)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(137, 29)
        Me.GroupBox9.TabIndex = 15
        Me.GroupBox9.TabStop = False
        '
        'Attivo
        '
        Me.Attivo.AutoSize = True
        Me.Attivo.Checked = True
        Me.Attivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Attivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Attivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Attivo.Location = New System.Drawing.Point(67, 9)
        Me.Attivo.Name = "Attivo"
        Me.Attivo.Size = New System.Drawing.Size(58, 19)
        Me.Attivo.TabIndex = 13
        Me.Attivo.TabStop = False
        Me.Attivo.Text = "Attivo"
        Me.Attivo.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Label8.Location = New System.Drawing.Point(21, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 15)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Stato:"
        '
        'CancellaUtente
        '
        Me.CancellaUtente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CancellaUtente.Enabled = False
        Me.CancellaUtente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancellaUtente.Location = New System.Drawing.Point(327, 111)
        Me.CancellaUtente.Name = "CancellaUtente"
        Me.CancellaUtente.Size = New System.Drawing.Size(138, 23)
        Me.CancellaUtente.TabIndex = 12
        Me.CancellaUtente.Text = "Cancella"
        Me.CancellaUtente.UseVisualStyleBackColor = True
        '
        'InserisciUtente
        '
        Me.InserisciUtente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciUtente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InserisciUtente.Location = New System.Drawing.Point(147, 111)
        Me.InserisciUtente.Name = "InserisciUtente"
        Me.InserisciUtente.Size = New System.Drawing.Size(179, 23)
        Me.InserisciUtente.TabIndex = 3
        Me.InserisciUtente.Text = "Inserisci"
        Me.InserisciUtente.UseVisualStyleBackColor = True
        '
        'NuovoUtente
        '
        Me.NuovoUtente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NuovoUtente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NuovoUtente.Location = New System.Drawing.Point(8, 111)
        Me.NuovoUtente.Name = "NuovoUtente"
        Me.NuovoUtente.Size = New System.Drawing.Size(138, 23)
        Me.NuovoUtente.TabIndex = 4
        Me.NuovoUtente.Text = "Nuovo / Annulla"
        Me.NuovoUtente.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(5, 85)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(127, 15)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Conferma Password:"
        '
        'ConfermaPasswordUtente
        '
        Me.ConfermaPasswordUtente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfermaPasswordUtente.Location = New System.Drawing.Point(136, 83)
        Me.ConfermaPasswordUtente.MaxLength = 50
        Me.ConfermaPasswordUtente.Name = "ConfermaPasswordUtente"
        Me.ConfermaPasswordUtente.Size = New System.Drawing.Size(374, 21)
        Me.ConfermaPasswordUtente.TabIndex = 2
        Me.ConfermaPasswordUtente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(49, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Nome Utente:"
        '
        'NomeUtente
        '
        Me.NomeUtente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NomeUtente.Location = New System.Drawing.Point(136, 29)
        Me.NomeUtente.MaxLength = 250
        Me.NomeUtente.Name = "NomeUtente"
        Me.NomeUtente.Size = New System.Drawing.Size(374, 21)
        Me.NomeUtente.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(63, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 15)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Password:"
        '
        'PasswordUtente
        '
        Me.PasswordUtente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordUtente.Location = New System.Drawing.Point(136, 56)
        Me.PasswordUtente.MaxLength = 50
        Me.PasswordUtente.Name = "PasswordUtente"
        Me.PasswordUtente.Size = New System.Drawing.Size(374, 21)
        Me.PasswordUtente.TabIndex = 1
        Me.PasswordUtente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabUtentiMobili
        '
        Me.TabUtentiMobili.Controls.Add(Me.GroupBox47)
        Me.TabUtentiMobili.Controls.Add(Me.GroupBox19)
        Me.TabUtentiMobili.Controls.Add(Me.GroupBox30)
        Me.TabUtentiMobili.Controls.Add(Me.GroupBox52)
        Me.TabUtentiMobili.Location = New System.Drawing.Point(4, 24)
        Me.TabUtentiMobili.Name = "TabUtentiMobili"
        Me.TabUtentiMobili.Size = New System.Drawing.Size(984, 605)
        Me.TabUtentiMobili.TabIndex = 4
        Me.TabUtentiMobili.Text = "Utenti accesso da smartphone (iOS - Android)"
        Me.TabUtentiMobili.UseVisualStyleBackColor = True
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.AmministratoreCloud)
        Me.GroupBox47.Enabled = False
        Me.GroupBox47.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox47.Location = New System.Drawing.Point(457, 6)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(521, 40)
        Me.GroupBox47.TabIndex = 20
        Me.GroupBox47.TabStop = False
        '
        'AmministratoreCloud
        '
        Me.AmministratoreCloud.AutoSize = True
        Me.AmministratoreCloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AmministratoreCloud.ForeColor = System.Drawing.SystemColors.Highlight
        Me.AmministratoreCloud.Location = New System.Drawing.Point(9, 14)
        Me.AmministratoreCloud.Name = "AmministratoreCloud"
        Me.AmministratoreCloud.Size = New System.Drawing.Size(115, 19)
        Me.AmministratoreCloud.TabIndex = 28
        Me.AmministratoreCloud.TabStop = False
        Me.AmministratoreCloud.Text = "Amministratore"
        Me.AmministratoreCloud.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.GroupBox51)
        Me.GroupBox19.Controls.Add(Me.PermessiCloudFatturazioneElettronica)
        Me.GroupBox19.Controls.Add(Me.PermessiCloudArticoli)
        Me.GroupBox19.Controls.Add(Me.PermessiCloudAnagrafiche)
        Me.GroupBox19.Controls.Add(Me.GroupBox48)
        Me.GroupBox19.Controls.Add(Me.GroupBox49)
        Me.GroupBox19.Enabled = False
        Me.GroupBox19.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox19.Location = New System.Drawing.Point(457, 49)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(521, 351)
        Me.GroupBox19.TabIndex = 19
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "PERMESSI UTENTE GUEST"
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.PermessiCloudDocumenti)
        Me.GroupBox51.Controls.Add(Me.PermessiCloudDocumentiSoloConsultazione)
        Me.GroupBox51.Location = New System.Drawing.Point(4, 65)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(513, 57)
        Me.GroupBox51.TabIndex = 33
        Me.GroupBox51.TabStop = False
        '
        'PermessiCloudDocumenti
        '
        Me.PermessiCloudDocumenti.AutoSize = True
        Me.PermessiCloudDocumenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudDocumenti.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiCloudDocumenti.Location = New System.Drawing.Point(6, 11)
        Me.PermessiCloudDocumenti.Name = "PermessiCloudDocumenti"
        Me.PermessiCloudDocumenti.Size = New System.Drawing.Size(87, 19)
        Me.PermessiCloudDocumenti.TabIndex = 5
        Me.PermessiCloudDocumenti.TabStop = False
        Me.PermessiCloudDocumenti.Text = "Documenti"
        Me.PermessiCloudDocumenti.UseVisualStyleBackColor = True
        '
        'PermessiCloudDocumentiSoloConsultazione
        '
        Me.PermessiCloudDocumentiSoloConsultazione.AutoSize = True
        Me.PermessiCloudDocumentiSoloConsultazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudDocumentiSoloConsultazione.Enabled = False
        Me.PermessiCloudDocumentiSoloConsultazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PermessiCloudDocumentiSoloConsultazione.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiCloudDocumentiSoloConsultazione.Location = New System.Drawing.Point(25, 32)
        Me.PermessiCloudDocumentiSoloConsultazione.Name = "PermessiCloudDocumentiSoloConsultazione"
        Me.PermessiCloudDocumentiSoloConsultazione.Size = New System.Drawing.Size(130, 19)
        Me.PermessiCloudDocumentiSoloConsultazione.TabIndex = 27
        Me.PermessiCloudDocumentiSoloConsultazione.TabStop = False
        Me.PermessiCloudDocumentiSoloConsultazione.Text = "Solo consultazione"
        Me.PermessiCloudDocumentiSoloConsultazione.UseVisualStyleBackColor = True
        '
        'PermessiCloudFatturazioneElettronica
        '
        Me.PermessiCloudFatturazioneElettronica.AutoSize = True
        Me.PermessiCloudFatturazioneElettronica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudFatturazioneElettronica.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiCloudFatturazioneElettronica.Location = New System.Drawing.Point(6, 329)
        Me.PermessiCloudFatturazioneElettronica.Name = "PermessiCloudFatturazioneElettronica"
        Me.PermessiCloudFatturazioneElettronica.Size = New System.Drawing.Size(218, 19)
        Me.PermessiCloudFatturazioneElettronica.TabIndex = 31
        Me.PermessiCloudFatturazioneElettronica.TabStop = False
        Me.PermessiCloudFatturazioneElettronica.Text = "Consultazione fatture elettroniche"
        Me.PermessiCloudFatturazioneElettronica.UseVisualStyleBackColor = True
        '
        'PermessiCloudArticoli
        '
        Me.PermessiCloudArticoli.AutoSize = True
        Me.PermessiCloudArticoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudArticoli.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiCloudArticoli.Location = New System.Drawing.Point(10, 43)
        Me.PermessiCloudArticoli.Name = "PermessiCloudArticoli"
        Me.PermessiCloudArticoli.Size = New System.Drawing.Size(150, 19)
        Me.PermessiCloudArticoli.TabIndex = 2
        Me.PermessiCloudArticoli.TabStop = False
        Me.PermessiCloudArticoli.Text = "Anagrafiche ""Articoli"""
        Me.PermessiCloudArticoli.UseVisualStyleBackColor = True
        '
        'PermessiCloudAnagrafiche
        '
        Me.PermessiCloudAnagrafiche.AutoSize = True
        Me.PermessiCloudAnagrafiche.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudAnagrafiche.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiCloudAnagrafiche.Location = New System.Drawing.Point(10, 22)
        Me.PermessiCloudAnagrafiche.Name = "PermessiCloudAnagrafiche"
        Me.PermessiCloudAnagrafiche.Size = New System.Drawing.Size(213, 19)
        Me.PermessiCloudAnagrafiche.TabIndex = 0
        Me.PermessiCloudAnagrafiche.TabStop = False
        Me.PermessiCloudAnagrafiche.Text = "Anagrafiche ""Clienti"" / ""Fornitori"""
        Me.PermessiCloudAnagrafiche.UseVisualStyleBackColor = True
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.PermessiCloudScadenzario)
        Me.GroupBox48.Controls.Add(Me.PermessiCloudScadenzarioSoloConsultazione)
        Me.GroupBox48.Location = New System.Drawing.Point(4, 119)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(513, 57)
        Me.GroupBox48.TabIndex = 29
        Me.GroupBox48.TabStop = False
        '
        'PermessiCloudScadenzario
        '
        Me.PermessiCloudScadenzario.AutoSize = True
        Me.PermessiCloudScadenzario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudScadenzario.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiCloudScadenzario.Location = New System.Drawing.Point(6, 11)
        Me.PermessiCloudScadenzario.Name = "PermessiCloudScadenzario"
        Me.PermessiCloudScadenzario.Size = New System.Drawing.Size(97, 19)
        Me.PermessiCloudScadenzario.TabIndex = 5
        Me.PermessiCloudScadenzario.TabStop = False
        Me.PermessiCloudScadenzario.Text = "Scadenzario"
        Me.PermessiCloudScadenzario.UseVisualStyleBackColor = True
        '
        'PermessiCloudScadenzarioSoloConsultazione
        '
        Me.PermessiCloudScadenzarioSoloConsultazione.AutoSize = True
        Me.PermessiCloudScadenzarioSoloConsultazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudScadenzarioSoloConsultazione.Enabled = False
        Me.PermessiCloudScadenzarioSoloConsultazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PermessiCloudScadenzarioSoloConsultazione.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiCloudScadenzarioSoloConsultazione.Location = New System.Drawing.Point(25, 32)
        Me.PermessiCloudScadenzarioSoloConsultazione.Name = "PermessiCloudScadenzarioSoloConsultazione"
        Me.PermessiCloudScadenzarioSoloConsultazione.Size = New System.Drawing.Size(130, 19)
        Me.PermessiCloudScadenzarioSoloConsultazione.TabIndex = 27
        Me.PermessiCloudScadenzarioSoloConsultazione.TabStop = False
        Me.PermessiCloudScadenzarioSoloConsultazione.Text = "Solo consultazione"
        Me.PermessiCloudScadenzarioSoloConsultazione.UseVisualStyleBackColor = True
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.Label106)
        Me.GroupBox49.Controls.Add(Me.PermessiCloudInterventiTipoVisualizzazioneCalendario)
        Me.GroupBox49.Controls.Add(Me.ConfiguraIncaricati)
        Me.GroupBox49.Controls.Add(Me.Label101)
        Me.GroupBox49.Controls.Add(Me.PermessiCloudInterventiIncaricato)
        Me.GroupBox49.Controls.Add(Me.PermessiCloudInterventi)
        Me.GroupBox49.Controls.Add(Me.PermessiCloudInterventiSoloConsultazione)
        Me.GroupBox49.Location = New System.Drawing.Point(4, 173)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(513, 150)
        Me.GroupBox49.TabIndex = 30
        Me.GroupBox49.TabStop = False
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label106.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.Color.Gray
        Me.Label106.Location = New System.Drawing.Point(25, 54)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(245, 16)
        Me.Label106.TabIndex = 286
        Me.Label106.Text = "Tipo visualizzazione calendario"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PermessiCloudInterventiTipoVisualizzazioneCalendario
        '
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario.FormattingEnabled = True
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario.Items.AddRange(New Object() {"Giornaliera", "Settimanale"})
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario.Location = New System.Drawing.Point(25, 72)
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario.Name = "PermessiCloudInterventiTipoVisualizzazioneCalendario"
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario.Size = New System.Drawing.Size(245, 23)
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario.TabIndex = 285
        Me.PermessiCloudInterventiTipoVisualizzazioneCalendario.TabStop = False
        '
        'ConfiguraIncaricati
        '
        Me.ConfiguraIncaricati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraIncaricati.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraIncaricati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraIncaricati.Location = New System.Drawing.Point(246, 115)
        Me.ConfiguraIncaricati.Name = "ConfiguraIncaricati"
        Me.ConfiguraIncaricati.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraIncaricati.TabIndex = 284
        Me.ConfiguraIncaricati.TabStop = False
        Me.ConfiguraIncaricati.Text = "«"
        Me.ConfiguraIncaricati.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label101.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.Gray
        Me.Label101.Location = New System.Drawing.Point(25, 98)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(245, 16)
        Me.Label101.TabIndex = 279
        Me.Label101.Text = "Incaricato"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PermessiCloudInterventiIncaricato
        '
        Me.PermessiCloudInterventiIncaricato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudInterventiIncaricato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PermessiCloudInterventiIncaricato.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PermessiCloudInterventiIncaricato.FormattingEnabled = True
        Me.PermessiCloudInterventiIncaricato.Location = New System.Drawing.Point(25, 116)
        Me.PermessiCloudInterventiIncaricato.Name = "PermessiCloudInterventiIncaricato"
        Me.PermessiCloudInterventiIncaricato.Size = New System.Drawing.Size(221, 23)
        Me.PermessiCloudInterventiIncaricato.TabIndex = 278
        Me.PermessiCloudInterventiIncaricato.TabStop = False
        '
        'PermessiCloudInterventi
        '
        Me.PermessiCloudInterventi.AutoSize = True
        Me.PermessiCloudInterventi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudInterventi.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiCloudInterventi.Location = New System.Drawing.Point(6, 11)
        Me.PermessiCloudInterventi.Name = "PermessiCloudInterventi"
        Me.PermessiCloudInterventi.Size = New System.Drawing.Size(132, 19)
        Me.PermessiCloudInterventi.TabIndex = 28
        Me.PermessiCloudInterventi.TabStop = False
        Me.PermessiCloudInterventi.Text = "Gestione Interventi"
        Me.PermessiCloudInterventi.UseVisualStyleBackColor = True
        '
        'PermessiCloudInterventiSoloConsultazione
        '
        Me.PermessiCloudInterventiSoloConsultazione.AutoSize = True
        Me.PermessiCloudInterventiSoloConsultazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PermessiCloudInterventiSoloConsultazione.Enabled = False
        Me.PermessiCloudInterventiSoloConsultazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PermessiCloudInterventiSoloConsultazione.ForeColor = System.Drawing.SystemColors.MenuText
        Me.PermessiCloudInterventiSoloConsultazione.Location = New System.Drawing.Point(25, 32)
        Me.PermessiCloudInterventiSoloConsultazione.Name = "PermessiCloudInterventiSoloConsultazione"
        Me.PermessiCloudInterventiSoloConsultazione.Size = New System.Drawing.Size(130, 19)
        Me.PermessiCloudInterventiSoloConsultazione.TabIndex = 27
        Me.PermessiCloudInterventiSoloConsultazione.TabStop = False
        Me.PermessiCloudInterventiSoloConsultazione.Text = "Solo consultazione"
        Me.PermessiCloudInterventiSoloConsultazione.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.Button4)
        Me.GroupBox30.Controls.Add(Me.InserisciUtenteDispositiviMobili)
        Me.GroupBox30.Controls.Add(Me.IndiceUtenteDispositiviMobili)
        Me.GroupBox30.Controls.Add(Me.Utente)
        Me.GroupBox30.Controls.Add(Me.UtenteAttivo)
        Me.GroupBox30.Controls.Add(Me.Password)
        Me.GroupBox30.Controls.Add(Me.Griglia)
        Me.GroupBox30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox30.ForeColor = System.Drawing.Color.DimGray
        Me.GroupBox30.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(445, 593)
        Me.GroupBox30.TabIndex = 6
        Me.GroupBox30.TabStop = False
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(39, 71)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(33, 27)
        Me.Button4.TabIndex = 144
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'InserisciUtenteDispositiviMobili
        '
        Me.InserisciUtenteDispositiviMobili.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciUtenteDispositiviMobili.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InserisciUtenteDispositiviMobili.Location = New System.Drawing.Point(349, 9)
        Me.InserisciUtenteDispositiviMobili.Name = "InserisciUtenteDispositiviMobili"
        Me.InserisciUtenteDispositiviMobili.Size = New System.Drawing.Size(95, 23)
        Me.InserisciUtenteDispositiviMobili.TabIndex = 6
        Me.InserisciUtenteDispositiviMobili.Text = "Inserisci"
        Me.InserisciUtenteDispositiviMobili.UseVisualStyleBackColor = True
        '
        'IndiceUtenteDispositiviMobili
        '
        Me.IndiceUtenteDispositiviMobili.Location = New System.Drawing.Point(33, 104)
        Me.IndiceUtenteDispositiviMobili.Name = "IndiceUtenteDispositiviMobili"
        Me.IndiceUtenteDispositiviMobili.Size = New System.Drawing.Size(39, 21)
        Me.IndiceUtenteDispositiviMobili.TabIndex = 15
        Me.IndiceUtenteDispositiviMobili.Visible = False
        '
        'Utente
        '
        Me.Utente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Utente.Location = New System.Drawing.Point(2, 9)
        Me.Utente.MaxLength = 255
        Me.Utente.Name = "Utente"
        Me.Utente.Size = New System.Drawing.Size(158, 21)
        Me.Utente.TabIndex = 0
        '
        'UtenteAttivo
        '
        Me.UtenteAttivo.BackColor = System.Drawing.SystemColors.Control
        Me.UtenteAttivo.Checked = True
        Me.UtenteAttivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UtenteAttivo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UtenteAttivo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.UtenteAttivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UtenteAttivo.Location = New System.Drawing.Point(296, 11)
        Me.UtenteAttivo.Name = "UtenteAttivo"
        Me.UtenteAttivo.Size = New System.Drawing.Size(55, 18)
        Me.UtenteAttivo.TabIndex = 5
        Me.UtenteAttivo.TabStop = False
        Me.UtenteAttivo.Text = "Attivo"
        Me.UtenteAttivo.UseCompatibleTextRendering = True
        Me.UtenteAttivo.UseVisualStyleBackColor = False
        '
        'Password
        '
        Me.Password.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Password.Location = New System.Drawing.Point(161, 9)
        Me.Password.MaxLength = 255
        Me.Password.Name = "Password"
        Me.Password.Size = New System.Drawing.Size(130, 21)
        Me.Password.TabIndex = 1
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeColumns = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Griglia.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Griglia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Griglia.DefaultCellStyle = DataGridViewCellStyle1
        Me.Griglia.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Griglia.GridColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Griglia.Location = New System.Drawing.Point(2, 32)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(441, 558)
        Me.Griglia.TabIndex = 1
        Me.Griglia.TabStop = False
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.Label111)
        Me.GroupBox52.Controls.Add(Me.CodiceMagazzino)
        Me.GroupBox52.Controls.Add(Me.Magazzino)
        Me.GroupBox52.Location = New System.Drawing.Point(457, 397)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(521, 52)
        Me.GroupBox52.TabIndex = 295
        Me.GroupBox52.TabStop = False
        '
        'Label111
        '
        Me.Label111.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label111.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label111.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.Color.Gray
        Me.Label111.Location = New System.Drawing.Point(2, 9)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(517, 16)
        Me.Label111.TabIndex = 289
        Me.Label111.Text = "Magazzino predefinito"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CodiceMagazzino
        '
        Me.CodiceMagazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CodiceMagazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CodiceMagazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodiceMagazzino.FormattingEnabled = True
        Me.CodiceMagazzino.Location = New System.Drawing.Point(22, 26)
        Me.CodiceMagazzino.Name = "CodiceMagazzino"
        Me.CodiceMagazzino.Size = New System.Drawing.Size(49, 23)
        Me.CodiceMagazzino.TabIndex = 288
        Me.CodiceMagazzino.Visible = False
        '
        'Magazzino
        '
        Me.Magazzino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Magazzino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Magazzino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Magazzino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Magazzino.FormattingEnabled = True
        Me.Magazzino.ItemHeight = 15
        Me.Magazzino.Location = New System.Drawing.Point(2, 26)
        Me.Magazzino.Name = "Magazzino"
        Me.Magazzino.Size = New System.Drawing.Size(517, 23)
        Me.Magazzino.TabIndex = 287
        Me.Magazzino.TabStop = False
        '
        'ImpostaParametriDefault
        '
        Me.ImpostaParametriDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ImpostaParametriDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImpostaParametriDefault.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ImpostaParametriDefault.Location = New System.Drawing.Point(1036, 279)
        Me.ImpostaParametriDefault.Name = "ImpostaParametriDefault"
        Me.ImpostaParametriDefault.Size = New System.Drawing.Size(314, 48)
        Me.ImpostaParametriDefault.TabIndex = 219
        Me.ImpostaParametriDefault.TabStop = False
        Me.ImpostaParametriDefault.Text = "Reimposta parametri di default"
        Me.ImpostaParametriDefault.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TimerTabUtenti
        '
        Me.TimerTabUtenti.Interval = 1
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.FullOpen = True
        '
        'ImmagineNoPredefinito
        '
        Me.ImmagineNoPredefinito.ErrorImage = CType(resources.GetObject("ImmagineNoPredefinito.ErrorImage"), System.Drawing.Image)
        Me.ImmagineNoPredefinito.Image = CType(resources.GetObject("ImmagineNoPredefinito.Image"), System.Drawing.Image)
        Me.ImmagineNoPredefinito.InitialImage = CType(resources.GetObject("ImmagineNoPredefinito.InitialImage"), System.Drawing.Image)
    End Sub

#End Region

End Class
