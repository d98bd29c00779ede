Partial Class F_Banco
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata con Progettazione Windows Form.  
    'Non modificarla mediante lo strumento di modifica del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(F_Banco))
        '
        'RigheScontrino
        '
        Me.RigheScontrino.TabIndex = 148
        Me.RigheScontrino.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.AggiornaImmagini)
        Me.GroupBox3.Controls.Add(Me.ProgressBarImmaginiPulsanti)
        Me.GroupBox3.Controls.Add(Me.LabelOggi)
        Me.GroupBox3.Controls.Add(Me.GroupBoxListini)
        Me.GroupBox3.Controls.Add(Me.InserisciNomePaginaInDescrizione)
        Me.GroupBox3.Controls.Add(Me.VisualizzaCodice)
        Me.GroupBox3.Controls.Add(Me.AbilitaConfigurazionePulsante)
        Me.GroupBox3.Location = New System.Drawing.Point(461, 643)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(812, 67)
        Me.GroupBox3.TabIndex = 174
        Me.GroupBox3.TabStop = False
        '
        'AggiornaImmagini
        '
        Me.AggiornaImmagini.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AggiornaImmagini.Image = CType(resources.GetObject("AggiornaImmagini.Image"), System.Drawing.Image)
        Me.AggiornaImmagini.Location = New System.Drawing.Point(4, 10)
        Me.AggiornaImmagini.Name = "AggiornaImmagini"
        Me.AggiornaImmagini.Size = New System.Drawing.Size(75, 52)
        Me.AggiornaImmagini.TabIndex = 11
        Me.AggiornaImmagini.UseVisualStyleBackColor = True
        '
        'ProgressBarImmaginiPulsanti
        '
        Me.ProgressBarImmaginiPulsanti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarImmaginiPulsanti.Location = New System.Drawing.Point(306, 11)
        Me.ProgressBarImmaginiPulsanti.Name = "ProgressBarImmaginiPulsanti"
        Me.ProgressBarImmaginiPulsanti.Size = New System.Drawing.Size(500, 50)
        Me.ProgressBarImmaginiPulsanti.TabIndex = 10
        Me.ProgressBarImmaginiPulsanti.Visible = False
        '
        'LabelOggi
        '
        Me.LabelOggi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelOggi.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOggi.ForeColor = System.Drawing.Color.Gray
        Me.LabelOggi.Location = New System.Drawing.Point(428, 32)
        Me.LabelOggi.Name = "LabelOggi"
        Me.LabelOggi.Size = New System.Drawing.Size(377, 29)
        Me.LabelOggi.TabIndex = 8
        Me.LabelOggi.Text = "..."
        Me.LabelOggi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBoxListini
        '
        Me.GroupBoxListini.Controls.Add(Me.ListinoVendita5)
        Me.GroupBoxListini.Controls.Add(Me.ListinoVendita4)
        Me.GroupBoxListini.Controls.Add(Me.ListinoVendita3)
        Me.GroupBoxListini.Controls.Add(Me.ListinoVendita2)
        Me.GroupBoxListini.Controls.Add(Me.ListinoVendita1)
        Me.GroupBoxListini.Controls.Add(Me.ListinoAcquisto)
        Me.GroupBoxListini.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxListini.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.GroupBoxListini.Location = New System.Drawing.Point(428, 7)
        Me.GroupBoxListini.Name = "GroupBoxListini"
        Me.GroupBoxListini.Size = New System.Drawing.Size(294, 52)
        Me.GroupBoxListini.TabIndex = 7
        Me.GroupBoxListini.TabStop = False
        Me.GroupBoxListini.Text = "Listino in uso"
        Me.GroupBoxListini.Visible = False
        '
        'ListinoVendita5
        '
        Me.ListinoVendita5.AutoSize = True
        Me.ListinoVendita5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoVendita5.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoVendita5.ForeColor = System.Drawing.Color.Black
        Me.ListinoVendita5.Location = New System.Drawing.Point(208, 31)
        Me.ListinoVendita5.Name = "ListinoVendita5"
        Me.ListinoVendita5.Size = New System.Drawing.Size(79, 19)
        Me.ListinoVendita5.TabIndex = 11
        Me.ListinoVendita5.Text = "Vendita 5"
        Me.ListinoVendita5.UseVisualStyleBackColor = True
        '
        'ListinoVendita4
        '
        Me.ListinoVendita4.AutoSize = True
        Me.ListinoVendita4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoVendita4.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoVendita4.ForeColor = System.Drawing.Color.Black
        Me.ListinoVendita4.Location = New System.Drawing.Point(208, 14)
        Me.ListinoVendita4.Name = "ListinoVendita4"
        Me.ListinoVendita4.Size = New System.Drawing.Size(79, 19)
        Me.ListinoVendita4.TabIndex = 10
        Me.ListinoVendita4.Text = "Vendita 4"
        Me.ListinoVendita4.UseVisualStyleBackColor = True
        '
        'ListinoVendita3
        '
        Me.ListinoVendita3.AutoSize = True
        Me.ListinoVendita3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoVendita3.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoVendita3.ForeColor = System.Drawing.Color.Black
        Me.ListinoVendita3.Location = New System.Drawing.Point(110, 31)
        Me.ListinoVendita3.Name = "ListinoVendita3"
        Me.ListinoVendita3.Size = New System.Drawing.Size(79, 19)
        Me.ListinoVendita3.TabIndex = 9
        Me.ListinoVendita3.Text = "Vendita 3"
        Me.ListinoVendita3.UseVisualStyleBackColor = True
        '
        'ListinoVendita2
        '
        Me.ListinoVendita2.AutoSize = True
        Me.ListinoVendita2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoVendita2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoVendita2.ForeColor = System.Drawing.Color.Black
        Me.ListinoVendita2.Location = New System.Drawing.Point(110, 14)
        Me.ListinoVendita2.Name = "ListinoVendita2"
        Me.ListinoVendita2.Size = New System.Drawing.Size(79, 19)
        Me.ListinoVendita2.TabIndex = 8
        Me.ListinoVendita2.Text = "Vendita 2"
        Me.ListinoVendita2.UseVisualStyleBackColor = True
        '
        'ListinoVendita1
        '
        Me.ListinoVendita1.AutoSize = True
        Me.ListinoVendita1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoVendita1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoVendita1.ForeColor = System.Drawing.Color.Black
        Me.ListinoVendita1.Location = New System.Drawing.Point(8, 31)
        Me.ListinoVendita1.Name = "ListinoVendita1"
        Me.ListinoVendita1.Size = New System.Drawing.Size(79, 19)
        Me.ListinoVendita1.TabIndex = 7
        Me.ListinoVendita1.Text = "Vendita 1"
        Me.ListinoVendita1.UseVisualStyleBackColor = True
        '
        'ListinoAcquisto
        '
        Me.ListinoAcquisto.AutoSize = True
        Me.ListinoAcquisto.Checked = True
        Me.ListinoAcquisto.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListinoAcquisto.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListinoAcquisto.ForeColor = System.Drawing.Color.Black
        Me.ListinoAcquisto.Location = New System.Drawing.Point(8, 14)
        Me.ListinoAcquisto.Name = "ListinoAcquisto"
        Me.ListinoAcquisto.Size = New System.Drawing.Size(77, 19)
        Me.ListinoAcquisto.TabIndex = 6
        Me.ListinoAcquisto.TabStop = True
        Me.ListinoAcquisto.Text = "Acquisto"
        Me.ListinoAcquisto.UseVisualStyleBackColor = True
        '
        'InserisciNomePaginaInDescrizione
        '
        Me.InserisciNomePaginaInDescrizione.AutoSize = True
        Me.InserisciNomePaginaInDescrizione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InserisciNomePaginaInDescrizione.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InserisciNomePaginaInDescrizione.Location = New System.Drawing.Point(312, 36)
        Me.InserisciNomePaginaInDescrizione.Name = "InserisciNomePaginaInDescrizione"
        Me.InserisciNomePaginaInDescrizione.Size = New System.Drawing.Size(131, 21)
        Me.InserisciNomePaginaInDescrizione.TabIndex = 5
        Me.InserisciNomePaginaInDescrizione.TabStop = False
        Me.InserisciNomePaginaInDescrizione.Text = "Inserisci gruppo"
        Me.InserisciNomePaginaInDescrizione.UseVisualStyleBackColor = True
        '
        'VisualizzaCodice
        '
        Me.VisualizzaCodice.AutoSize = True
        Me.VisualizzaCodice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VisualizzaCodice.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VisualizzaCodice.Location = New System.Drawing.Point(312, 15)
        Me.VisualizzaCodice.Name = "VisualizzaCodice"
        Me.VisualizzaCodice.Size = New System.Drawing.Size(142, 21)
        Me.VisualizzaCodice.TabIndex = 4
        Me.VisualizzaCodice.TabStop = False
        Me.VisualizzaCodice.Text = "Visualizza Codice"
        Me.VisualizzaCodice.UseVisualStyleBackColor = True
        '
        'AbilitaConfigurazionePulsante
        '
        Me.AbilitaConfigurazionePulsante.Appearance = System.Windows.Forms.Appearance.Button
        Me.AbilitaConfigurazionePulsante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbilitaConfigurazionePulsante.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AbilitaConfigurazionePulsante.Image = CType(resources.GetObject("AbilitaConfigurazionePulsante.Image"), System.Drawing.Image)
        Me.AbilitaConfigurazionePulsante.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AbilitaConfigurazionePulsante.Location = New System.Drawing.Point(78, 10)
        Me.AbilitaConfigurazionePulsante.Name = "AbilitaConfigurazionePulsante"
        Me.AbilitaConfigurazionePulsante.Size = New System.Drawing.Size(228, 52)
        Me.AbilitaConfigurazionePulsante.TabIndex = 0
        Me.AbilitaConfigurazionePulsante.TabStop = False
        Me.AbilitaConfigurazionePulsante.Text = "      Configura Pulsanti"
        Me.AbilitaConfigurazionePulsante.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.AbilitaConfigurazionePulsante.UseVisualStyleBackColor = True
        '
        'GroupBoxArticoli
        '
        Me.GroupBoxArticoli.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxArticoli.BackColor = System.Drawing.Color.White
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina16)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina15)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina14)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina13)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina12)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina11)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina10)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina9)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina8)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina7)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina6)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina5)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina4)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina3)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina2)
        Me.GroupBoxArticoli.Controls.Add(Me.RinominaPagina1)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina16)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina15)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina14)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina13)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina12)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina11)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina10)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina9)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina8)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina7)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina6)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina5)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox14)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina4)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina3)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina2)
        Me.GroupBoxArticoli.Controls.Add(Me.Pagina1)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox5)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox4)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox6)
        Me.GroupBoxArticoli.Controls.Add(Me.Pulsante1)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox7)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox8)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox9)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox10)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox11)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox12)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox13)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox15)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox16)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox17)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox18)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox19)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox20)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox21)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox22)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox23)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox24)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox25)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox26)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox27)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox28)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox29)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox30)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox1)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox2)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox31)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox32)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox33)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox34)
        Me.GroupBoxArticoli.Controls.Add(Me.GroupBox35)
        Me.GroupBoxArticoli.Location = New System.Drawing.Point(461, 0)
        Me.GroupBoxArticoli.Name = "GroupBoxArticoli"
        Me.GroupBoxArticoli.Size = New System.Drawing.Size(812, 643)
        Me.GroupBoxArticoli.TabIndex = 175
        Me.GroupBoxArticoli.TabStop = False
        Me.GroupBoxArticoli.Visible = False
        '
        'RinominaPagina16
        '
        Me.RinominaPagina16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina16.Image = CType(resources.GetObject("RinominaPagina16.Image"), System.Drawing.Image)
        Me.RinominaPagina16.Location = New System.Drawing.Point(95, 605)
        Me.RinominaPagina16.Name = "RinominaPagina16"
        Me.RinominaPagina16.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina16.TabIndex = 213
        Me.RinominaPagina16.TabStop = False
        '
        'RinominaPagina15
        '
        Me.RinominaPagina15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina15.Image = CType(resources.GetObject("RinominaPagina15.Image"), System.Drawing.Image)
        Me.RinominaPagina15.Location = New System.Drawing.Point(95, 565)
        Me.RinominaPagina15.Name = "RinominaPagina15"
        Me.RinominaPagina15.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina15.TabIndex = 212
        Me.RinominaPagina15.TabStop = False
        '
        'RinominaPagina14
        '
        Me.RinominaPagina14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina14.Image = CType(resources.GetObject("RinominaPagina14.Image"), System.Drawing.Image)
        Me.RinominaPagina14.Location = New System.Drawing.Point(95, 526)
        Me.RinominaPagina14.Name = "RinominaPagina14"
        Me.RinominaPagina14.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina14.TabIndex = 211
        Me.RinominaPagina14.TabStop = False
        '
        'RinominaPagina13
        '
        Me.RinominaPagina13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina13.Image = CType(resources.GetObject("RinominaPagina13.Image"), System.Drawing.Image)
        Me.RinominaPagina13.Location = New System.Drawing.Point(95, 487)
        Me.RinominaPagina13.Name = "RinominaPagina13"
        Me.RinominaPagina13.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina13.TabIndex = 210
        Me.RinominaPagina13.TabStop = False
        '
        'RinominaPagina12
        '
        Me.RinominaPagina12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina12.Image = CType(resources.GetObject("RinominaPagina12.Image"), System.Drawing.Image)
        Me.RinominaPagina12.Location = New System.Drawing.Point(95, 448)
        Me.RinominaPagina12.Name = "RinominaPagina12"
        Me.RinominaPagina12.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina12.TabIndex = 209
        Me.RinominaPagina12.TabStop = False
        '
        'RinominaPagina11
        '
        Me.RinominaPagina11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina11.Image = CType(resources.GetObject("RinominaPagina11.Image"), System.Drawing.Image)
        Me.RinominaPagina11.Location = New System.Drawing.Point(95, 409)
        Me.RinominaPagina11.Name = "RinominaPagina11"
        Me.RinominaPagina11.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina11.TabIndex = 208
        Me.RinominaPagina11.TabStop = False
        '
        'RinominaPagina10
        '
        Me.RinominaPagina10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina10.Image = CType(resources.GetObject("RinominaPagina10.Image"), System.Drawing.Image)
        Me.RinominaPagina10.Location = New System.Drawing.Point(95, 370)
        Me.RinominaPagina10.Name = "RinominaPagina10"
        Me.RinominaPagina10.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina10.TabIndex = 207
        Me.RinominaPagina10.TabStop = False
        '
        'RinominaPagina9
        '
        Me.RinominaPagina9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina9.Image = CType(resources.GetObject("RinominaPagina9.Image"), System.Drawing.Image)
        Me.RinominaPagina9.Location = New System.Drawing.Point(95, 331)
        Me.RinominaPagina9.Name = "RinominaPagina9"
        Me.RinominaPagina9.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina9.TabIndex = 206
        Me.RinominaPagina9.TabStop = False
        '
        'RinominaPagina8
        '
        Me.RinominaPagina8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina8.Image = CType(resources.GetObject("RinominaPagina8.Image"), System.Drawing.Image)
        Me.RinominaPagina8.Location = New System.Drawing.Point(95, 292)
        Me.RinominaPagina8.Name = "RinominaPagina8"
        Me.RinominaPagina8.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina8.TabIndex = 205
        Me.RinominaPagina8.TabStop = False
        '
        'RinominaPagina7
        '
        Me.RinominaPagina7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina7.Image = CType(resources.GetObject("RinominaPagina7.Image"), System.Drawing.Image)
        Me.RinominaPagina7.Location = New System.Drawing.Point(95, 253)
        Me.RinominaPagina7.Name = "RinominaPagina7"
        Me.RinominaPagina7.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina7.TabIndex = 204
        Me.RinominaPagina7.TabStop = False
        '
        'RinominaPagina6
        '
        Me.RinominaPagina6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina6.Image = CType(resources.GetObject("RinominaPagina6.Image"), System.Drawing.Image)
        Me.RinominaPagina6.Location = New System.Drawing.Point(95, 214)
        Me.RinominaPagina6.Name = "RinominaPagina6"
        Me.RinominaPagina6.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina6.TabIndex = 203
        Me.RinominaPagina6.TabStop = False
        '
        'RinominaPagina5
        '
        Me.RinominaPagina5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina5.Image = CType(resources.GetObject("RinominaPagina5.Image"), System.Drawing.Image)
        Me.RinominaPagina5.Location = New System.Drawing.Point(95, 175)
        Me.RinominaPagina5.Name = "RinominaPagina5"
        Me.RinominaPagina5.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina5.TabIndex = 202
        Me.RinominaPagina5.TabStop = False
        '
        'RinominaPagina4
        '
        Me.RinominaPagina4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina4.Image = CType(resources.GetObject("RinominaPagina4.Image"), System.Drawing.Image)
        Me.RinominaPagina4.Location = New System.Drawing.Point(95, 136)
        Me.RinominaPagina4.Name = "RinominaPagina4"
        Me.RinominaPagina4.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina4.TabIndex = 201
        Me.RinominaPagina4.TabStop = False
        '
        'RinominaPagina3
        '
        Me.RinominaPagina3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina3.Image = CType(resources.GetObject("RinominaPagina3.Image"), System.Drawing.Image)
        Me.RinominaPagina3.Location = New System.Drawing.Point(95, 97)
        Me.RinominaPagina3.Name = "RinominaPagina3"
        Me.RinominaPagina3.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina3.TabIndex = 200
        Me.RinominaPagina3.TabStop = False
        '
        'RinominaPagina2
        '
        Me.RinominaPagina2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina2.Image = CType(resources.GetObject("RinominaPagina2.Image"), System.Drawing.Image)
        Me.RinominaPagina2.Location = New System.Drawing.Point(95, 58)
        Me.RinominaPagina2.Name = "RinominaPagina2"
        Me.RinominaPagina2.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina2.TabIndex = 199
        Me.RinominaPagina2.TabStop = False
        '
        'RinominaPagina1
        '
        Me.RinominaPagina1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RinominaPagina1.Image = CType(resources.GetObject("RinominaPagina1.Image"), System.Drawing.Image)
        Me.RinominaPagina1.Location = New System.Drawing.Point(95, 20)
        Me.RinominaPagina1.Name = "RinominaPagina1"
        Me.RinominaPagina1.Size = New System.Drawing.Size(20, 22)
        Me.RinominaPagina1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.RinominaPagina1.TabIndex = 198
        Me.RinominaPagina1.TabStop = False
        '
        'Pagina16
        '
        Me.Pagina16.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina16.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina16.FlatAppearance.BorderSize = 2
        Me.Pagina16.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina16.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina16.Location = New System.Drawing.Point(8, 601)
        Me.Pagina16.Name = "Pagina16"
        Me.Pagina16.Size = New System.Drawing.Size(86, 32)
        Me.Pagina16.TabIndex = 196
        Me.Pagina16.Tag = "16"
        Me.Pagina16.Text = "Pagina 16"
        Me.Pagina16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina16.UseVisualStyleBackColor = False
        '
        'Pagina15
        '
        Me.Pagina15.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina15.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina15.FlatAppearance.BorderSize = 2
        Me.Pagina15.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina15.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina15.Location = New System.Drawing.Point(8, 561)
        Me.Pagina15.Name = "Pagina15"
        Me.Pagina15.Size = New System.Drawing.Size(86, 32)
        Me.Pagina15.TabIndex = 194
        Me.Pagina15.Tag = "15"
        Me.Pagina15.Text = "Pagina 15"
        Me.Pagina15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina15.UseVisualStyleBackColor = False
        '
        'Pagina14
        '
        Me.Pagina14.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina14.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina14.FlatAppearance.BorderSize = 2
        Me.Pagina14.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina14.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina14.Location = New System.Drawing.Point(8, 522)
        Me.Pagina14.Name = "Pagina14"
        Me.Pagina14.Size = New System.Drawing.Size(86, 32)
        Me.Pagina14.TabIndex = 192
        Me.Pagina14.Tag = "14"
        Me.Pagina14.Text = "Pagina 14"
        Me.Pagina14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina14.UseVisualStyleBackColor = False
        '
        'Pagina13
        '
        Me.Pagina13.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina13.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina13.FlatAppearance.BorderSize = 2
        Me.Pagina13.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina13.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina13.Location = New System.Drawing.Point(8, 483)
        Me.Pagina13.Name = "Pagina13"
        Me.Pagina13.Size = New System.Drawing.Size(86, 32)
        Me.Pagina13.TabIndex = 190
        Me.Pagina13.Tag = "13"
        Me.Pagina13.Text = "Pagina 13"
        Me.Pagina13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina13.UseVisualStyleBackColor = False
        '
        'Pagina12
        '
        Me.Pagina12.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina12.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina12.FlatAppearance.BorderSize = 2
        Me.Pagina12.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina12.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina12.Location = New System.Drawing.Point(8, 444)
        Me.Pagina12.Name = "Pagina12"
        Me.Pagina12.Size = New System.Drawing.Size(86, 32)
        Me.Pagina12.TabIndex = 188
        Me.Pagina12.Tag = "12"
        Me.Pagina12.Text = "Pagina 12"
        Me.Pagina12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina12.UseVisualStyleBackColor = False
        '
        'Pagina11
        '
        Me.Pagina11.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina11.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina11.FlatAppearance.BorderSize = 2
        Me.Pagina11.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina11.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina11.Location = New System.Drawing.Point(8, 405)
        Me.Pagina11.Name = "Pagina11"
        Me.Pagina11.Size = New System.Drawing.Size(86, 32)
        Me.Pagina11.TabIndex = 186
        Me.Pagina11.Tag = "11"
        Me.Pagina11.Text = "Pagina 11"
        Me.Pagina11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina11.UseVisualStyleBackColor = False
        '
        'Pagina10
        '
        Me.Pagina10.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina10.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina10.FlatAppearance.BorderSize = 2
        Me.Pagina10.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina10.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina10.Location = New System.Drawing.Point(8, 366)
        Me.Pagina10.Name = "Pagina10"
        Me.Pagina10.Size = New System.Drawing.Size(86, 32)
        Me.Pagina10.TabIndex = 184
        Me.Pagina10.Tag = "10"
        Me.Pagina10.Text = "Pagina 10"
        Me.Pagina10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina10.UseVisualStyleBackColor = False
        '
        'Pagina9
        '
        Me.Pagina9.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina9.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina9.FlatAppearance.BorderSize = 2
        Me.Pagina9.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina9.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina9.Location = New System.Drawing.Point(8, 327)
        Me.Pagina9.Name = "Pagina9"
        Me.Pagina9.Size = New System.Drawing.Size(86, 32)
        Me.Pagina9.TabIndex = 182
        Me.Pagina9.Tag = "9"
        Me.Pagina9.Text = "Pagina 9"
        Me.Pagina9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina9.UseVisualStyleBackColor = False
        '
        'Pagina8
        '
        Me.Pagina8.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina8.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina8.FlatAppearance.BorderSize = 2
        Me.Pagina8.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina8.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina8.Location = New System.Drawing.Point(8, 288)
        Me.Pagina8.Name = "Pagina8"
        Me.Pagina8.Size = New System.Drawing.Size(86, 32)
        Me.Pagina8.TabIndex = 180
        Me.Pagina8.Tag = "8"
        Me.Pagina8.Text = "Pagina 8"
        Me.Pagina8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina8.UseVisualStyleBackColor = False
        '
        'Pagina7
        '
        Me.Pagina7.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina7.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina7.FlatAppearance.BorderSize = 2
        Me.Pagina7.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina7.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina7.Location = New System.Drawing.Point(8, 249)
        Me.Pagina7.Name = "Pagina7"
        Me.Pagina7.Size = New System.Drawing.Size(86, 32)
        Me.Pagina7.TabIndex = 178
        Me.Pagina7.Tag = "7"
        Me.Pagina7.Text = "Pagina 7"
        Me.Pagina7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina7.UseVisualStyleBackColor = False
        '
        'Pagina6
        '
        Me.Pagina6.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina6.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina6.FlatAppearance.BorderSize = 2
        Me.Pagina6.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina6.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina6.Location = New System.Drawing.Point(8, 210)
        Me.Pagina6.Name = "Pagina6"
        Me.Pagina6.Size = New System.Drawing.Size(86, 32)
        Me.Pagina6.TabIndex = 176
        Me.Pagina6.Tag = "6"
        Me.Pagina6.Text = "Pagina 6"
        Me.Pagina6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina6.UseVisualStyleBackColor = False
        '
        'Pagina5
        '
        Me.Pagina5.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina5.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina5.FlatAppearance.BorderSize = 2
        Me.Pagina5.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina5.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina5.Location = New System.Drawing.Point(8, 171)
        Me.Pagina5.Name = "Pagina5"
        Me.Pagina5.Size = New System.Drawing.Size(86, 32)
        Me.Pagina5.TabIndex = 174
        Me.Pagina5.Tag = "5"
        Me.Pagina5.Text = "Pagina 5"
        Me.Pagina5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina5.UseVisualStyleBackColor = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.CodiceArticoloPulsante9)
        Me.GroupBox14.Controls.Add(Me.Articolo9)
        Me.GroupBox14.Controls.Add(Me.ImmagineArticolo9)
        Me.GroupBox14.Controls.Add(Me.PrezzoArticolo9)
        Me.GroupBox14.Enabled = False
        Me.GroupBox14.Location = New System.Drawing.Point(533, 98)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox14.TabIndex = 130
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Tag = "9"
        '
        'CodiceArticoloPulsante9
        '
        Me.CodiceArticoloPulsante9.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante9.Name = "CodiceArticoloPulsante9"
        Me.CodiceArticoloPulsante9.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante9.TabIndex = 97
        Me.CodiceArticoloPulsante9.Tag = "9"
        Me.CodiceArticoloPulsante9.Visible = False
        '
        'Articolo9
        '
        Me.Articolo9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo9.Location = New System.Drawing.Point(4, 11)
        Me.Articolo9.Name = "Articolo9"
        Me.Articolo9.Size = New System.Drawing.Size(70, 70)
        Me.Articolo9.TabIndex = 91
        Me.Articolo9.TabStop = False
        Me.Articolo9.Tag = "9"
        Me.Articolo9.Text = "-"
        Me.Articolo9.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo9
        '
        Me.ImmagineArticolo9.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo9.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo9.Image = CType(resources.GetObject("ImmagineArticolo9.Image"), System.Drawing.Image)
        Me.ImmagineArticolo9.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo9.Name = "ImmagineArticolo9"
        Me.ImmagineArticolo9.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo9.TabIndex = 93
        Me.ImmagineArticolo9.TabStop = False
        Me.ImmagineArticolo9.Tag = "9"
        '
        'PrezzoArticolo9
        '
        Me.PrezzoArticolo9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo9.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo9.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo9.Name = "PrezzoArticolo9"
        Me.PrezzoArticolo9.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo9.TabIndex = 92
        Me.PrezzoArticolo9.Tag = "9"
        Me.PrezzoArticolo9.Text = "0,00"
        Me.PrezzoArticolo9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pagina4
        '
        Me.Pagina4.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina4.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina4.FlatAppearance.BorderSize = 2
        Me.Pagina4.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina4.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina4.Location = New System.Drawing.Point(8, 132)
        Me.Pagina4.Name = "Pagina4"
        Me.Pagina4.Size = New System.Drawing.Size(86, 32)
        Me.Pagina4.TabIndex = 161
        Me.Pagina4.Tag = "4"
        Me.Pagina4.Text = "Pagina 4"
        Me.Pagina4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina4.UseVisualStyleBackColor = False
        '
        'Pagina3
        '
        Me.Pagina3.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina3.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina3.FlatAppearance.BorderSize = 2
        Me.Pagina3.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina3.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina3.Location = New System.Drawing.Point(8, 93)
        Me.Pagina3.Name = "Pagina3"
        Me.Pagina3.Size = New System.Drawing.Size(86, 32)
        Me.Pagina3.TabIndex = 160
        Me.Pagina3.Tag = "3"
        Me.Pagina3.Text = "Pagina 3"
        Me.Pagina3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina3.UseVisualStyleBackColor = False
        '
        'Pagina2
        '
        Me.Pagina2.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina2.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina2.FlatAppearance.BorderSize = 2
        Me.Pagina2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina2.Location = New System.Drawing.Point(8, 54)
        Me.Pagina2.Name = "Pagina2"
        Me.Pagina2.Size = New System.Drawing.Size(86, 32)
        Me.Pagina2.TabIndex = 159
        Me.Pagina2.Tag = "2"
        Me.Pagina2.Text = "Pagina 2"
        Me.Pagina2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina2.UseVisualStyleBackColor = False
        '
        'Pagina1
        '
        Me.Pagina1.Appearance = System.Windows.Forms.Appearance.Button
        Me.Pagina1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Pagina1.Checked = True
        Me.Pagina1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pagina1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Pagina1.FlatAppearance.BorderSize = 2
        Me.Pagina1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.Pagina1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.Pagina1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Pagina1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pagina1.Location = New System.Drawing.Point(8, 15)
        Me.Pagina1.Name = "Pagina1"
        Me.Pagina1.Size = New System.Drawing.Size(86, 32)
        Me.Pagina1.TabIndex = 158
        Me.Pagina1.TabStop = True
        Me.Pagina1.Tag = "1"
        Me.Pagina1.Text = "Pagina 1"
        Me.Pagina1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Pagina1.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CodiceArticoloPulsante4)
        Me.GroupBox5.Controls.Add(Me.Articolo4)
        Me.GroupBox5.Controls.Add(Me.ImmagineArticolo4)
        Me.GroupBox5.Controls.Add(Me.PrezzoArticolo4)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.Location = New System.Drawing.Point(533, 9)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox5.TabIndex = 125
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Tag = "4"
        '
        'CodiceArticoloPulsante4
        '
        Me.CodiceArticoloPulsante4.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante4.Name = "CodiceArticoloPulsante4"
        Me.CodiceArticoloPulsante4.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante4.TabIndex = 97
        Me.CodiceArticoloPulsante4.Tag = "4"
        Me.CodiceArticoloPulsante4.Visible = False
        '
        'Articolo4
        '
        Me.Articolo4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo4.Location = New System.Drawing.Point(4, 11)
        Me.Articolo4.Name = "Articolo4"
        Me.Articolo4.Size = New System.Drawing.Size(70, 70)
        Me.Articolo4.TabIndex = 91
        Me.Articolo4.TabStop = False
        Me.Articolo4.Tag = "4"
        Me.Articolo4.Text = "-"
        Me.Articolo4.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo4
        '
        Me.ImmagineArticolo4.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo4.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo4.Image = CType(resources.GetObject("ImmagineArticolo4.Image"), System.Drawing.Image)
        Me.ImmagineArticolo4.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo4.Name = "ImmagineArticolo4"
        Me.ImmagineArticolo4.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo4.TabIndex = 93
        Me.ImmagineArticolo4.TabStop = False
        Me.ImmagineArticolo4.Tag = "4"
        '
        'PrezzoArticolo4
        '
        Me.PrezzoArticolo4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo4.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo4.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo4.Name = "PrezzoArticolo4"
        Me.PrezzoArticolo4.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo4.TabIndex = 92
        Me.PrezzoArticolo4.Tag = "4"
        Me.PrezzoArticolo4.Text = "0,00"
        Me.PrezzoArticolo4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CodiceArticoloPulsante3)
        Me.GroupBox4.Controls.Add(Me.Articolo3)
        Me.GroupBox4.Controls.Add(Me.ImmagineArticolo3)
        Me.GroupBox4.Controls.Add(Me.PrezzoArticolo3)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(396, 9)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(132, 86)
        Me.GroupBox4.TabIndex = 124
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Tag = "3"
        '
        'CodiceArticoloPulsante3
        '
        Me.CodiceArticoloPulsante3.Location = New System.Drawing.Point(47, 33)
        Me.CodiceArticoloPulsante3.Name = "CodiceArticoloPulsante3"
        Me.CodiceArticoloPulsante3.Size = New System.Drawing.Size(39, 20)
        Me.CodiceArticoloPulsante3.TabIndex = 97
        Me.CodiceArticoloPulsante3.Tag = "3"
        Me.CodiceArticoloPulsante3.Visible = False
        '
        'Articolo3
        '
        Me.Articolo3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Articolo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Articolo3.Location = New System.Drawing.Point(4, 11)
        Me.Articolo3.Name = "Articolo3"
        Me.Articolo3.Size = New System.Drawing.Size(70, 70)
        Me.Articolo3.TabIndex = 91
        Me.Articolo3.TabStop = False
        Me.Articolo3.Tag = "3"
        Me.Articolo3.Text = "-"
        Me.Articolo3.UseVisualStyleBackColor = True
        '
        'ImmagineArticolo3
        '
        Me.ImmagineArticolo3.BackColor = System.Drawing.Color.Transparent
        Me.ImmagineArticolo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImmagineArticolo3.Image = CType(resources.GetObject("ImmagineArticolo3.Image"), System.Drawing.Image)
        Me.ImmagineArticolo3.Location = New System.Drawing.Point(76, 12)
        Me.ImmagineArticolo3.Name = "ImmagineArticolo3"
        Me.ImmagineArticolo3.Size = New System.Drawing.Size(50, 50)
        Me.ImmagineArticolo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImmagineArticolo3.TabIndex = 93
        Me.ImmagineArticolo3.TabStop = False
        Me.ImmagineArticolo3.Tag = "3"
        '
        'PrezzoArticolo3
        '
        Me.PrezzoArticolo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrezzoArticolo3.ForeColor = System.Drawing.Color.Black
        Me.PrezzoArticolo3.Location = New System.Drawing.Point(76, 64)
        Me.PrezzoArticolo3.Name = "PrezzoArticolo3"
        Me.PrezzoArticolo3.Size = New System.Drawing.Size(50, 17)
        Me.PrezzoArticolo3.TabIndex = 92
        Me.PrezzoArticolo3.Tag = "3"

    End Sub

End Class
