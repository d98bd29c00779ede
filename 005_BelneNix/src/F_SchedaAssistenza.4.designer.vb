Partial Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'LabelModelloArticolo
        '
        Me.LabelModelloArticolo.Location = New System.Drawing.Point(4, 79)
        Me.LabelModelloArticolo.Name = "LabelModelloArticolo"
        Me.LabelModelloArticolo.Size = New System.Drawing.Size(330, 19)
        Me.LabelModelloArticolo.TabIndex = 371
        Me.LabelModelloArticolo.Text = "Modello ..."
        '
        'ModelloArticolo
        '
        Me.ModelloArticolo.BackColor = System.Drawing.Color.White
        Me.ModelloArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModelloArticolo.FormattingEnabled = True
        Me.ModelloArticolo.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.ModelloArticolo.IntegralHeight = False
        Me.ModelloArticolo.ItemHeight = Me.NumColImponibile
        Me.ModelloArticolo.Location = New System.Drawing.Point(2, 76)
        Me.ModelloArticolo.MaxLength = 255
        Me.ModelloArticolo.Name = "ModelloArticolo"
        Me.ModelloArticolo.Size = New System.Drawing.Size(353, 23)
        Me.ModelloArticolo.TabIndex = 370
        '
        'ConfiguraMarcaArticolo
        '
        Me.ConfiguraMarcaArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraMarcaArticolo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraMarcaArticolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraMarcaArticolo.Location = New System.Drawing.Point(355, 51)
        Me.ConfiguraMarcaArticolo.Name = "ConfiguraMarcaArticolo"
        Me.ConfiguraMarcaArticolo.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraMarcaArticolo.TabIndex = 369
        Me.ConfiguraMarcaArticolo.TabStop = False
        Me.ConfiguraMarcaArticolo.Text = "«"
        Me.ConfiguraMarcaArticolo.UseVisualStyleBackColor = True
        '
        'LabelMarcaArticolo
        '
        Me.LabelMarcaArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelMarcaArticolo.BackColor = System.Drawing.Color.White
        Me.LabelMarcaArticolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelMarcaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMarcaArticolo.ForeColor = System.Drawing.Color.LightGray
        Me.LabelMarcaArticolo.Location = New System.Drawing.Point(4, 55)
        Me.LabelMarcaArticolo.Name = "LabelMarcaArticolo"
        Me.LabelMarcaArticolo.Size = New System.Drawing.Size(330, 19)
        Me.LabelMarcaArticolo.TabIndex = 368
        Me.LabelMarcaArticolo.Text = "Marca ..."
        '
        'MarcaArticolo
        '
        Me.MarcaArticolo.BackColor = System.Drawing.Color.White
        Me.MarcaArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MarcaArticolo.FormattingEnabled = True
        Me.MarcaArticolo.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.MarcaArticolo.IntegralHeight = False
        Me.MarcaArticolo.ItemHeight = Me.NumColImponibile
        Me.MarcaArticolo.Location = New System.Drawing.Point(2, 52)
        Me.MarcaArticolo.MaxLength = 255
        Me.MarcaArticolo.Name = "MarcaArticolo"
        Me.MarcaArticolo.Size = New System.Drawing.Size(353, 23)
        Me.MarcaArticolo.TabIndex = 367
        '
        'ConfiguraDescrizioneArticolo
        '
        Me.ConfiguraDescrizioneArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ConfiguraDescrizioneArticolo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConfiguraDescrizioneArticolo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ConfiguraDescrizioneArticolo.Location = New System.Drawing.Point(355, 27)
        Me.ConfiguraDescrizioneArticolo.Name = "ConfiguraDescrizioneArticolo"
        Me.ConfiguraDescrizioneArticolo.Size = New System.Drawing.Size(25, 25)
        Me.ConfiguraDescrizioneArticolo.TabIndex = 366
        Me.ConfiguraDescrizioneArticolo.TabStop = False
        Me.ConfiguraDescrizioneArticolo.Text = "«"
        Me.ConfiguraDescrizioneArticolo.UseVisualStyleBackColor = True
        '
        'LabelDescrizioneArticolo
        '
        Me.LabelDescrizioneArticolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDescrizioneArticolo.BackColor = System.Drawing.SystemColors.Info
        Me.LabelDescrizioneArticolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelDescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescrizioneArticolo.ForeColor = System.Drawing.Color.LightGray
        Me.LabelDescrizioneArticolo.Location = New System.Drawing.Point(4, 31)
        Me.LabelDescrizioneArticolo.Name = "LabelDescrizioneArticolo"
        Me.LabelDescrizioneArticolo.Size = New System.Drawing.Size(330, 19)
        Me.LabelDescrizioneArticolo.TabIndex = 365
        Me.LabelDescrizioneArticolo.Text = "Descrizione articolo ..."
        '
        'DescrizioneArticolo
        '
        Me.DescrizioneArticolo.BackColor = System.Drawing.SystemColors.Info
        Me.DescrizioneArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescrizioneArticolo.FormattingEnabled = True
        Me.DescrizioneArticolo.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.DescrizioneArticolo.IntegralHeight = False
        Me.DescrizioneArticolo.ItemHeight = Me.NumColImponibile
        Me.DescrizioneArticolo.Location = New System.Drawing.Point(2, 28)
        Me.DescrizioneArticolo.MaxLength = 255
        Me.DescrizioneArticolo.Name = "DescrizioneArticolo"
        Me.DescrizioneArticolo.Size = New System.Drawing.Size(353, 23)
        Me.DescrizioneArticolo.TabIndex = 364
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Location = New System.Drawing.Point(2, 9)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(377, Me.NumColCodiceMagazzino)
        Me.Label19.TabIndex = 363
        Me.Label19.Text = "Informazioni Articolo"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'CreaSempreSchedaAnagrafica
        '
        Me.CreaSempreSchedaAnagrafica.AutoSize = True
        Me.CreaSempreSchedaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CreaSempreSchedaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CreaSempreSchedaAnagrafica.Location = New System.Drawing.Point(5, 30)
        Me.CreaSempreSchedaAnagrafica.Name = "CreaSempreSchedaAnagrafica"
        Me.CreaSempreSchedaAnagrafica.Size = New System.Drawing.Size(204, 19)
        Me.CreaSempreSchedaAnagrafica.TabIndex = 2
        Me.CreaSempreSchedaAnagrafica.TabStop = False
        Me.CreaSempreSchedaAnagrafica.Text = "Crea sempre scheda anagrafica"
        Me.CreaSempreSchedaAnagrafica.UseVisualStyleBackColor = True
        '
        'F_SchedaAssistenza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1264, 686)
        Me.Controls.Add(Me.GroupBoxGrigliaCalendarioAppuntamenti)
        Me.Controls.Add(Me.IvaInclusa)
        Me.Controls.Add(Me.ImmagineAllegati1)
        Me.Controls.Add(Me.ImmagineAllegati)
        Me.Controls.Add(Me.ProgressBarMenu)
        Me.Controls.Add(Me.LabelMenuTitolo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBoxIntestatario)
        Me.Controls.Add(Me.GroupBoxIncaricato)
        Me.Controls.Add(Me.GroupBoxDurataIntervento)
        Me.Controls.Add(Me.GroupBoxStatoIntervento)
        Me.Controls.Add(Me.GroupBoxAvanzamentoRiparazione)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBoxMagazzino)
        Me.Controls.Add(Me.GroupBox28)
        Me.Controls.Add(Me.GroupBoxCheckImpostazioni)
        Me.Controls.Add(Me.GroupBoxFatturato)
        Me.Controls.Add(Me.GroupBoxTrasformaIn)
        Me.Controls.Add(Me.GroupBoxAnnotazioni)
        Me.Controls.Add(Me.GroupBoxInformazioniArticolo)
        Me.Controls.Add(Me.GroupBoxDestinazione)
        Me.Controls.Add(Me.GroupBoxArticoli)
        Me.Controls.Add(Me.GroupBoxInterventoRiparazioneRichiesta)
        Me.Controls.Add(Me.GroupBoxInterventoRiparazioneEffettuata)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox9)
        Me.MinimumSize = New System.Drawing.Size(1280, 725)
        Me.Name = "F_SchedaAssistenza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scheda Assistenza"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ImmagineAllegati1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImmagineAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBoxIntestatario.ResumeLayout(False)
        Me.GroupBoxIntestatario.PerformLayout()
        CType(Me.CaricaAnagraficaGiaPresente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AnnullaIncolla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxss.ResumeLayout(False)
        Me.GroupBoxss.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDestinazione.ResumeLayout(False)
        Me.GroupBoxDestinazione.PerformLayout()
        Me.GroupBoxAnnotazioni.ResumeLayout(False)
        Me.GroupBoxAnnotazioni.PerformLayout()
        Me.GroupBoxStatoIntervento.ResumeLayout(False)
        Me.GroupBoxInterventoRiparazioneRichiesta.ResumeLayout(False)
        Me.GroupBoxInterventoRiparazioneRichiesta.PerformLayout()
        Me.GroupBoxInterventoRiparazioneEffettuata.ResumeLayout(False)
        Me.GroupBoxInterventoRiparazioneEffettuata.PerformLayout()
        Me.GroupBoxProblemiDiCalcoloSuScheda.ResumeLayout(False)
        Me.GroupBoxProblemiDiCalcoloSuScheda.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaRigheApp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RigheAssistenza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBoxMagazzino.ResumeLayout(False)
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBoxArticoli.ResumeLayout(False)
        Me.GroupBoxArticoli.PerformLayout()
        Me.GroupBoxColori.ResumeLayout(False)
        CType(Me.GrigliaArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCampiRinominabili.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBoxFatturato.ResumeLayout(False)
        Me.GroupBoxFatturato.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBoxAvanzamentoRiparazione.ResumeLayout(False)
        CType(Me.AvanzamentoRiparazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTrasformaIn.ResumeLayout(False)
        Me.GroupBoxTrasformaIn.PerformLayout()
        Me.GroupBoxCheckImpostazioni.ResumeLayout(False)
        Me.GroupBoxCheckImpostazioni.PerformLayout()
        Me.GroupBoxIncaricato.ResumeLayout(False)
        Me.GroupBoxDurataIntervento.ResumeLayout(False)
        Me.GroupBoxGrigliaCalendarioAppuntamenti.ResumeLayout(False)
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrigliaTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxInformazioniArticolo.ResumeLayout(False)
        Me.GroupBoxInformazioniArticolo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
