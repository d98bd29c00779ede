Partial Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Configurazioni))
        '
        'ImmagineNoPredefinito
        '
        Me.ImmagineNoPredefinito.Location = New System.Drawing.Point(1179, 233)
        Me.ImmagineNoPredefinito.Name = "ImmagineNoPredefinito"
        Me.ImmagineNoPredefinito.Size = New System.Drawing.Size(16, 16)
        Me.ImmagineNoPredefinito.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineNoPredefinito.TabIndex = 175
        Me.ImmagineNoPredefinito.TabStop = False
        '
        'ImmaginePredefinito
        '
        Me.ImmaginePredefinito.ErrorImage = CType(resources.GetObject("ImmaginePredefinito.ErrorImage"), System.Drawing.Image)
        Me.ImmaginePredefinito.Image = CType(resources.GetObject("ImmaginePredefinito.Image"), System.Drawing.Image)
        Me.ImmaginePredefinito.InitialImage = CType(resources.GetObject("ImmaginePredefinito.InitialImage"), System.Drawing.Image)
        Me.ImmaginePredefinito.Location = New System.Drawing.Point(1153, 233)
        Me.ImmaginePredefinito.Name = "ImmaginePredefinito"
        Me.ImmaginePredefinito.Size = New System.Drawing.Size(16, 16)
        Me.ImmaginePredefinito.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmaginePredefinito.TabIndex = 174
        Me.ImmaginePredefinito.TabStop = False
        '
        'TimerTabUtentiDispositiviMobili
        '
        Me.TimerTabUtentiDispositiviMobili.Interval = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MenuStrip1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Chiudi, Me.SalvaConfigurazione})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 50)
        Me.MenuStrip1.TabIndex = 280
        Me.MenuStrip1.Text = "MenuStrip2"
        '
        'Chiudi
        '
        Me.Chiudi.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.Chiudi.AutoSize = False
        Me.Chiudi.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chiudi.ForeColor = System.Drawing.Color.Black
        Me.Chiudi.Image = CType(resources.GetObject("Chiudi.Image"), System.Drawing.Image)
        Me.Chiudi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Chiudi.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(60, 50)
        Me.Chiudi.Text = "Chiudi"
        Me.Chiudi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Chiudi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'SalvaConfigurazione
        '
        Me.SalvaConfigurazione.AutoSize = False
        Me.SalvaConfigurazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SalvaConfigurazione.ForeColor = System.Drawing.Color.Black
        Me.SalvaConfigurazione.Image = CType(resources.GetObject("SalvaConfigurazione.Image"), System.Drawing.Image)
        Me.SalvaConfigurazione.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.SalvaConfigurazione.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SalvaConfigurazione.Name = "SalvaConfigurazione"
        Me.SalvaConfigurazione.Size = New System.Drawing.Size(140, 50)
        Me.SalvaConfigurazione.Text = "Salva Configurazione"
        Me.SalvaConfigurazione.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.SalvaConfigurazione.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LabelMenuTitolo
        '
        Me.LabelMenuTitolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMenuTitolo.AutoSize = True
        Me.LabelMenuTitolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.LabelMenuTitolo.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMenuTitolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LabelMenuTitolo.Location = New System.Drawing.Point(539, 2)
        Me.LabelMenuTitolo.Name = "LabelMenuTitolo"
        Me.LabelMenuTitolo.Size = New System.Drawing.Size(320, 43)
        Me.LabelMenuTitolo.TabIndex = 293
        Me.LabelMenuTitolo.Text = "» configurazioni ..."
        '
        'ProgressBarMenu
        '
        Me.ProgressBarMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarMenu.BackColor = System.Drawing.SystemColors.Control
        Me.ProgressBarMenu.Location = New System.Drawing.Point(-1, 50)
        Me.ProgressBarMenu.Name = "ProgressBarMenu"
        Me.ProgressBarMenu.Size = New System.Drawing.Size(986, 6)
        Me.ProgressBarMenu.TabIndex = 294
        '
        'LanvaNix_Hub1
        '
        Me.LanvaNix_Hub1.Credentials = Nothing
        Me.LanvaNix_Hub1.Url = "https://testfe.welretec.com/lanvanix_hub.asmx"
        Me.LanvaNix_Hub1.UseDefaultCredentials = False
        '
        'F_Configurazioni
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 696)
        Me.ControlBox = False
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.ImpostaParametriDefault)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ImmagineNoPredefinito)
        Me.Controls.Add(Me.ImmaginePredefinito)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1006, 725)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1006, 725)
        Me.Name = "F_Configurazioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configurazioni"
        Me.TabControl1.ResumeLayout(False)
        Me.TabGenerale.ResumeLayout(False)
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.CopriImmagine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineFinePaginaDocumenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.CopriImmagineA5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineFinePaginaDocumentiA5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.LogoAziendaFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoAzienda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBoxMacro.ResumeLayout(False)
        Me.GroupBoxMacro.PerformLayout()
        Me.GroupBoxEnasarco.ResumeLayout(False)
        Me.GroupBoxEnasarco.PerformLayout()
        CType(Me.GrigliaEnasarco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.ImmagineImponibileAcquisto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoAcquisto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.ImmagineImponibileVendita1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.ImmagineImponibileVendita2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.ImmagineImponibileVendita3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        CType(Me.ImmagineImponibileVendita4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        CType(Me.ImmagineImponibileVendita5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineIvatoVendita5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBoxImpegnato.ResumeLayout(False)
        Me.GroupBoxImpegnato.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox44.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        Me.TabPageGestioneAssistenza.ResumeLayout(False)
        Me.GroupBox50.ResumeLayout(False)
        Me.GroupBox50.PerformLayout()
        Me.GroupBox46.ResumeLayout(False)
        Me.GroupBox46.PerformLayout()
        Me.GroupBoxComunicazioni.ResumeLayout(False)
        Me.GroupBoxComunicazioni.PerformLayout()
        Me.TabUtenti.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.InformazioniRecuperoPassword, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.ImmagineAmministratore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.GrigliaUtenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        CType(Me.ImmagineUtente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabUtentiMobili.ResumeLayout(False)
        Me.GroupBox47.ResumeLayout(False)
        Me.GroupBox47.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox51.ResumeLayout(False)
        Me.GroupBox51.PerformLayout()
        Me.GroupBox48.ResumeLayout(False)
        Me.GroupBox48.PerformLayout()
        Me.GroupBox49.ResumeLayout(False)
        Me.GroupBox49.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox52.ResumeLayout(False)
        CType(Me.ImmagineNoPredefinito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmaginePredefinito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
