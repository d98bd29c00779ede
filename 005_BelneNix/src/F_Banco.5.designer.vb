Partial Class F_Banco
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell’editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Banco))
        Me.Label3.Location = New System.Drawing.Point(3, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 15)
        Me.Label3.TabIndex = 188
        Me.Label3.Text = "Doc.:"
        Me.GroupBox37.Controls.Add(Me.Label3)
        Me.GroupBox37.Controls.Add(Me.LabelDocumento)
        Me.GroupBox37.Location = New System.Drawing.Point(5, 215)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(70, 34)
        Me.GroupBox37.TabIndex = 181
        Me.GroupBox37.TabStop = False
        '
        'StampaAutomaticaDocumento
        '
        Me.StampaAutomaticaDocumento.AutoSize = True
        Me.StampaAutomaticaDocumento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaAutomaticaDocumento.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaAutomaticaDocumento.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.StampaAutomaticaDocumento.Location = New System.Drawing.Point(8, 10)
        Me.StampaAutomaticaDocumento.Name = "StampaAutomaticaDocumento"
        Me.StampaAutomaticaDocumento.Size = New System.Drawing.Size(54, 20)
        Me.StampaAutomaticaDocumento.TabIndex = 189
        Me.StampaAutomaticaDocumento.Text = "Doc."
        Me.StampaAutomaticaDocumento.UseVisualStyleBackColor = True
        '
        'GroupBoxStampaAutomaticaDocumento
        '
        Me.GroupBoxStampaAutomaticaDocumento.Controls.Add(Me.ImmagineStampaAutomaticaDocumento)
        Me.GroupBoxStampaAutomaticaDocumento.Controls.Add(Me.StampaAutomaticaDocumento)
        Me.GroupBoxStampaAutomaticaDocumento.Location = New System.Drawing.Point(367, 215)
        Me.GroupBoxStampaAutomaticaDocumento.Name = "GroupBoxStampaAutomaticaDocumento"
        Me.GroupBoxStampaAutomaticaDocumento.Size = New System.Drawing.Size(88, 34)
        Me.GroupBoxStampaAutomaticaDocumento.TabIndex = 182
        Me.GroupBoxStampaAutomaticaDocumento.TabStop = False
        '
        'ImmagineStampaAutomaticaDocumento
        '
        Me.ImmagineStampaAutomaticaDocumento.Image = CType(resources.GetObject("ImmagineStampaAutomaticaDocumento.Image"), System.Drawing.Image)
        Me.ImmagineStampaAutomaticaDocumento.Location = New System.Drawing.Point(60, 8)
        Me.ImmagineStampaAutomaticaDocumento.Name = "ImmagineStampaAutomaticaDocumento"
        Me.ImmagineStampaAutomaticaDocumento.Size = New System.Drawing.Size(22, 22)
        Me.ImmagineStampaAutomaticaDocumento.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.ImmagineStampaAutomaticaDocumento.TabIndex = 190
        Me.ImmagineStampaAutomaticaDocumento.TabStop = False
        '
        'SerialPort1
        '
        Me.SerialPort1.Handshake = System.IO.Ports.Handshake.XOnXOff
        Me.SerialPort1.WriteTimeout = 3000
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10000
        '
        'SelezionaClienteDaCodice
        '
        Me.SelezionaClienteDaCodice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SelezionaClienteDaCodice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelezionaClienteDaCodice.Location = New System.Drawing.Point(366, 8)
        Me.SelezionaClienteDaCodice.Name = "SelezionaClienteDaCodice"
        Me.SelezionaClienteDaCodice.Size = New System.Drawing.Size(28, 28)
        Me.SelezionaClienteDaCodice.TabIndex = 187
        Me.SelezionaClienteDaCodice.TabStop = False
        Me.SelezionaClienteDaCodice.Text = "..."
        Me.SelezionaClienteDaCodice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SelezionaClienteDaCodice.UseVisualStyleBackColor = True
        '
        'RimuoviCliente
        '
        Me.RimuoviCliente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RimuoviCliente.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RimuoviCliente.Image = CType(resources.GetObject("RimuoviCliente.Image"), System.Drawing.Image)
        Me.RimuoviCliente.Location = New System.Drawing.Point(420, 8)
        Me.RimuoviCliente.Name = "RimuoviCliente"
        Me.RimuoviCliente.Size = New System.Drawing.Size(28, 28)
        Me.RimuoviCliente.TabIndex = 188
        Me.RimuoviCliente.TabStop = False
        Me.RimuoviCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RimuoviCliente.UseVisualStyleBackColor = True
        '
        'CercaAnagrafica
        '
        Me.CercaAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CercaAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CercaAnagrafica.ForeColor = System.Drawing.Color.Black
        Me.CercaAnagrafica.Image = CType(resources.GetObject("CercaAnagrafica.Image"), System.Drawing.Image)
        Me.CercaAnagrafica.Location = New System.Drawing.Point(393, 8)
        Me.CercaAnagrafica.Name = "CercaAnagrafica"
        Me.CercaAnagrafica.Size = New System.Drawing.Size(28, 28)
        Me.CercaAnagrafica.TabIndex = 359
        Me.CercaAnagrafica.TabStop = False
        Me.CercaAnagrafica.UseVisualStyleBackColor = True
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.RistampaScontrino)
        Me.GroupBox44.Controls.Add(Me.AnnullaVecchioScontrino)
        Me.GroupBox44.Controls.Add(Me.Azzera)
        Me.GroupBox44.Controls.Add(Me.ApriCassetto)
        Me.GroupBox44.Location = New System.Drawing.Point(5, 54)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(450, 43)
        Me.GroupBox44.TabIndex = 360
        Me.GroupBox44.TabStop = False
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.SelezionaCliente)
        Me.GroupBox45.Controls.Add(Me.Cliente)
        Me.GroupBox45.Controls.Add(Me.SelezionaClienteDaCodice)
        Me.GroupBox45.Controls.Add(Me.CercaAnagrafica)
        Me.GroupBox45.Controls.Add(Me.RimuoviCliente)
        Me.GroupBox45.Location = New System.Drawing.Point(5, 95)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(450, 39)
        Me.GroupBox45.TabIndex = 361
        Me.GroupBox45.TabStop = False
        '
        'AnnullaVecchioScontrino
        '
        Me.AnnullaVecchioScontrino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AnnullaVecchioScontrino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnnullaVecchioScontrino.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AnnullaVecchioScontrino.Location = New System.Drawing.Point(250, 8)
        Me.AnnullaVecchioScontrino.Name = "AnnullaVecchioScontrino"
        Me.AnnullaVecchioScontrino.Size = New System.Drawing.Size(83, 32)
        Me.AnnullaVecchioScontrino.TabIndex = 187
        Me.AnnullaVecchioScontrino.TabStop = False
        Me.AnnullaVecchioScontrino.Text = "Annulla sc."
        Me.AnnullaVecchioScontrino.UseVisualStyleBackColor = True
        Me.AnnullaVecchioScontrino.Visible = False
        '
        'RistampaScontrino
        '
        Me.RistampaScontrino.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RistampaScontrino.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RistampaScontrino.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RistampaScontrino.Location = New System.Drawing.Point(136, 8)
        Me.RistampaScontrino.Name = "RistampaScontrino"
        Me.RistampaScontrino.Size = New System.Drawing.Size(115, 32)
        Me.RistampaScontrino.TabIndex = 188
        Me.RistampaScontrino.TabStop = False
        Me.RistampaScontrino.Text = "Ristampa sc."
        Me.RistampaScontrino.UseVisualStyleBackColor = True
        Me.RistampaScontrino.Visible = False
        '
        'F_Banco
        '
        Me.AcceptButton = Me.Codice
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1278, 733)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox42)
        Me.Controls.Add(Me.GroupBoxIntestazione)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBoxArticoli)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox44)
        Me.Controls.Add(Me.GroupBox45)
        Me.Controls.Add(Me.GroupBoxGriglia)
        Me.Controls.Add(Me.GroupBox36)
        Me.Controls.Add(Me.GroupBox37)
        Me.Controls.Add(Me.GroupBoxStampaAutomaticaDocumento)
        Me.Controls.Add(Me.GroupBoxRigheScontrino)
        Me.Controls.Add(Me.GroupBoxComandi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "F_Banco"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.GroupBoxIntestazione.ResumeLayout(False)
        Me.GroupBoxIntestazione.PerformLayout()
        Me.GroupBox42.ResumeLayout(False)
        Me.GroupBox42.PerformLayout()
        CType(Me.GrigliaPulsanti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxParametriDocumento.ResumeLayout(False)
        Me.GroupBox38.ResumeLayout(False)
        Me.GroupBox38.PerformLayout()
        Me.GroupBox39.ResumeLayout(False)
        Me.GroupBox39.PerformLayout()
        Me.GroupBox40.ResumeLayout(False)
        Me.GroupBox40.PerformLayout()
        Me.GroupBox41.ResumeLayout(False)
        Me.GroupBox41.PerformLayout()
        Me.GroupBox43.ResumeLayout(False)
        Me.GroupBox43.PerformLayout()
        CType(Me.GrigliaIvaDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGriglia.ResumeLayout(False)
        Me.GroupBoxGriglia.PerformLayout()
        Me.Display.ResumeLayout(False)
        Me.GroupBoxComandi.ResumeLayout(False)
        Me.GroupBoxRigheScontrino.ResumeLayout(False)
        Me.GroupBoxRigheScontrino.PerformLayout()
        CType(Me.ImmagineNoImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxComando.ResumeLayout(False)
        Me.GroupBoxComando.PerformLayout()
        CType(Me.RigheScontrino, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBoxListini.ResumeLayout(False)
        Me.GroupBoxListini.PerformLayout()
        Me.GroupBoxArticoli.ResumeLayout(False)
        CType(Me.RinominaPagina16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RinominaPagina1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.ImmagineArticolo9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.ImmagineArticolo4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.ImmagineArticolo3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.ImmagineArticolo2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pulsante1.ResumeLayout(False)
        Me.Pulsante1.PerformLayout()
        CType(Me.ImmagineArticolo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.ImmagineArticolo8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.ImmagineArticolo7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.ImmagineArticolo6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.ImmagineArticolo5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.ImmagineArticolo12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.ImmagineArticolo11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.ImmagineArticolo10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.ImmagineArticolo16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.ImmagineArticolo15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.ImmagineArticolo14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.ImmagineArticolo13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.ImmagineArticolo20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.ImmagineArticolo19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.ImmagineArticolo18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        CType(Me.ImmagineArticolo17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        CType(Me.ImmagineArticolo24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        CType(Me.ImmagineArticolo23, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        CType(Me.ImmagineArticolo22, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        CType(Me.ImmagineArticolo21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        CType(Me.ImmagineArticolo28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        CType(Me.ImmagineArticolo27, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        CType(Me.ImmagineArticolo26, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        CType(Me.ImmagineArticolo25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ImmagineArticolo29, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.ImmagineArticolo30, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        CType(Me.ImmagineArticolo33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        CType(Me.ImmagineArticolo32, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox33.ResumeLayout(False)
        Me.GroupBox33.PerformLayout()
        CType(Me.ImmagineArticolo31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox34.ResumeLayout(False)
        Me.GroupBox34.PerformLayout()
        CType(Me.ImmagineArticolo34, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox35.ResumeLayout(False)
        Me.GroupBox35.PerformLayout()
        CType(Me.ImmagineArticolo35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SelezionaCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox36.ResumeLayout(False)
        Me.GroupBox36.PerformLayout()
        Me.GroupBox37.ResumeLayout(False)
        Me.GroupBox37.PerformLayout()
        Me.GroupBoxStampaAutomaticaDocumento.ResumeLayout(False)
        Me.GroupBoxStampaAutomaticaDocumento.PerformLayout()
        CType(Me.ImmagineStampaAutomaticaDocumento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox44.ResumeLayout(False)
        Me.GroupBox45.ResumeLayout(False)
        Me.GroupBox45.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
