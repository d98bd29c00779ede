<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_OpzioniStampaDocumento
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.NonStampareLotti = New System.Windows.Forms.CheckBox()
        Me.NonStampareSeriali = New System.Windows.Forms.CheckBox()
        Me.NonStampareTotali = New System.Windows.Forms.CheckBox()
        Me.NonStampareQuantita = New System.Windows.Forms.CheckBox()
        Me.NonStamparePrezziSingoli = New System.Windows.Forms.CheckBox()
        Me.Documento = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.NonStampareCodiceArticolo = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.StampaTotaliQuantita = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.StampaAgente = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CondizioniDaAllegare = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.StampaCodiceAnagrafica = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.NonStampareLotti)
        Me.GroupBox1.Controls.Add(Me.NonStampareSeriali)
        Me.GroupBox1.Controls.Add(Me.NonStampareTotali)
        Me.GroupBox1.Controls.Add(Me.NonStampareQuantita)
        Me.GroupBox1.Controls.Add(Me.NonStamparePrezziSingoli)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(230, 110)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'NonStampareLotti
        '
        Me.NonStampareLotti.AutoSize = True
        Me.NonStampareLotti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonStampareLotti.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonStampareLotti.Location = New System.Drawing.Point(9, 87)
        Me.NonStampareLotti.Name = "NonStampareLotti"
        Me.NonStampareLotti.Size = New System.Drawing.Size(127, 19)
        Me.NonStampareLotti.TabIndex = 5
        Me.NonStampareLotti.Text = "Non stampare lotti"
        Me.NonStampareLotti.UseVisualStyleBackColor = True
        '
        'NonStampareSeriali
        '
        Me.NonStampareSeriali.AutoSize = True
        Me.NonStampareSeriali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonStampareSeriali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonStampareSeriali.Location = New System.Drawing.Point(9, 68)
        Me.NonStampareSeriali.Name = "NonStampareSeriali"
        Me.NonStampareSeriali.Size = New System.Drawing.Size(142, 19)
        Me.NonStampareSeriali.TabIndex = 4
        Me.NonStampareSeriali.Text = "Non stampare seriali"
        Me.NonStampareSeriali.UseVisualStyleBackColor = True
        '
        'NonStampareTotali
        '
        Me.NonStampareTotali.AutoSize = True
        Me.NonStampareTotali.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonStampareTotali.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonStampareTotali.Location = New System.Drawing.Point(9, 11)
        Me.NonStampareTotali.Name = "NonStampareTotali"
        Me.NonStampareTotali.Size = New System.Drawing.Size(134, 19)
        Me.NonStampareTotali.TabIndex = 3
        Me.NonStampareTotali.Text = "Non stampare totali"
        Me.NonStampareTotali.UseVisualStyleBackColor = True
        '
        'NonStampareQuantita
        '
        Me.NonStampareQuantita.AutoSize = True
        Me.NonStampareQuantita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonStampareQuantita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonStampareQuantita.Location = New System.Drawing.Point(9, 49)
        Me.NonStampareQuantita.Name = "NonStampareQuantita"
        Me.NonStampareQuantita.Size = New System.Drawing.Size(152, 19)
        Me.NonStampareQuantita.TabIndex = 1
        Me.NonStampareQuantita.Text = "Non stampare quantità"
        Me.NonStampareQuantita.UseVisualStyleBackColor = True
        '
        'NonStamparePrezziSingoli
        '
        Me.NonStamparePrezziSingoli.AutoSize = True
        Me.NonStamparePrezziSingoli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonStamparePrezziSingoli.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonStamparePrezziSingoli.Location = New System.Drawing.Point(9, 30)
        Me.NonStamparePrezziSingoli.Name = "NonStamparePrezziSingoli"
        Me.NonStamparePrezziSingoli.Size = New System.Drawing.Size(179, 19)
        Me.NonStamparePrezziSingoli.TabIndex = 0
        Me.NonStamparePrezziSingoli.Text = "Non stampare prezzi singoli"
        Me.NonStamparePrezziSingoli.UseVisualStyleBackColor = True
        '
        'Documento
        '
        Me.Documento.AutoSize = True
        Me.Documento.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Documento.Location = New System.Drawing.Point(6, 9)
        Me.Documento.Name = "Documento"
        Me.Documento.Size = New System.Drawing.Size(30, 15)
        Me.Documento.TabIndex = 2
        Me.Documento.Text = "Doc"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Documento)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, -2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(230, 29)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.NonStampareCodiceArticolo)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 130)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(230, 34)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        '
        'NonStampareCodiceArticolo
        '
        Me.NonStampareCodiceArticolo.AutoSize = True
        Me.NonStampareCodiceArticolo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NonStampareCodiceArticolo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NonStampareCodiceArticolo.Location = New System.Drawing.Point(9, 11)
        Me.NonStampareCodiceArticolo.Name = "NonStampareCodiceArticolo"
        Me.NonStampareCodiceArticolo.Size = New System.Drawing.Size(197, 19)
        Me.NonStampareCodiceArticolo.TabIndex = 5
        Me.NonStampareCodiceArticolo.Text = "Non stampare ""Codice Articolo"""
        Me.NonStampareCodiceArticolo.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.StampaTotaliQuantita)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(4, 160)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(230, 34)
        Me.GroupBox4.TabIndex = 260
        Me.GroupBox4.TabStop = False
        '
        'StampaTotaliQuantita
        '
        Me.StampaTotaliQuantita.AutoSize = True
        Me.StampaTotaliQuantita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaTotaliQuantita.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaTotaliQuantita.Location = New System.Drawing.Point(9, 11)
        Me.StampaTotaliQuantita.Name = "StampaTotaliQuantita"
        Me.StampaTotaliQuantita.Size = New System.Drawing.Size(158, 19)
        Me.StampaTotaliQuantita.TabIndex = 5
        Me.StampaTotaliQuantita.Text = "Stampa ""Totali Quantità"""
        Me.StampaTotaliQuantita.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.StampaAgente)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(4, 190)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(230, 34)
        Me.GroupBox5.TabIndex = 261
        Me.GroupBox5.TabStop = False
        '
        'StampaAgente
        '
        Me.StampaAgente.AutoSize = True
        Me.StampaAgente.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaAgente.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaAgente.Location = New System.Drawing.Point(9, 11)
        Me.StampaAgente.Name = "StampaAgente"
        Me.StampaAgente.Size = New System.Drawing.Size(109, 19)
        Me.StampaAgente.TabIndex = 5
        Me.StampaAgente.Text = "Stampa Agente"
        Me.StampaAgente.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CondizioniDaAllegare)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(4, 250)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(230, 52)
        Me.GroupBox6.TabIndex = 262
        Me.GroupBox6.TabStop = False
        '
        'CondizioniDaAllegare
        '
        Me.CondizioniDaAllegare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CondizioniDaAllegare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CondizioniDaAllegare.FormattingEnabled = True
        Me.CondizioniDaAllegare.Location = New System.Drawing.Point(2, 26)
        Me.CondizioniDaAllegare.Name = "CondizioniDaAllegare"
        Me.CondizioniDaAllegare.Size = New System.Drawing.Size(226, 23)
        Me.CondizioniDaAllegare.TabIndex = 177
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(2, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 16)
        Me.Label2.TabIndex = 176
        Me.Label2.Text = "Condizioni da allegare"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.StampaCodiceAnagrafica)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(4, 220)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(230, 34)
        Me.GroupBox7.TabIndex = 263
        Me.GroupBox7.TabStop = False
        '
        'StampaCodiceAnagrafica
        '
        Me.StampaCodiceAnagrafica.AutoSize = True
        Me.StampaCodiceAnagrafica.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StampaCodiceAnagrafica.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StampaCodiceAnagrafica.Location = New System.Drawing.Point(9, 11)
        Me.StampaCodiceAnagrafica.Name = "StampaCodiceAnagrafica"
        Me.StampaCodiceAnagrafica.Size = New System.Drawing.Size(179, 19)
        Me.StampaCodiceAnagrafica.TabIndex = 5
        Me.StampaCodiceAnagrafica.Text = "Stampa ""Codice Anagrafica"""
        Me.StampaCodiceAnagrafica.UseVisualStyleBackColor = True
        '
        'F_OpzioniStampaDocumento
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(238, 306)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(244, 335)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(244, 335)
        Me.Name = "F_OpzioniStampaDocumento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Opzioni Stampa "
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NonStampareQuantita As System.Windows.Forms.CheckBox
    Friend WithEvents NonStamparePrezziSingoli As System.Windows.Forms.CheckBox
    Friend WithEvents Documento As System.Windows.Forms.Label
    Friend WithEvents NonStampareTotali As System.Windows.Forms.CheckBox
    Friend WithEvents NonStampareSeriali As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents NonStampareCodiceArticolo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents StampaTotaliQuantita As System.Windows.Forms.CheckBox
    Friend WithEvents NonStampareLotti As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents StampaAgente As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents CondizioniDaAllegare As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents StampaCodiceAnagrafica As System.Windows.Forms.CheckBox
End Class
