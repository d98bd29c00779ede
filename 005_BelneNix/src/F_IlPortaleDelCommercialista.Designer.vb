<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_IlPortaleDelCommercialista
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_IlPortaleDelCommercialista))
        Me.AssociaCommercialista = New System.Windows.Forms.Button()
        Me.Disassocia = New System.Windows.Forms.Button()
        Me.PartitaIvaCommercialista = New System.Windows.Forms.TextBox()
        Me.PartitaIva = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.InfoAssociazione = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'AssociaCommercialista
        '
        Me.AssociaCommercialista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AssociaCommercialista.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssociaCommercialista.Image = CType(resources.GetObject("AssociaCommercialista.Image"), System.Drawing.Image)
        Me.AssociaCommercialista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AssociaCommercialista.Location = New System.Drawing.Point(4, 165)
        Me.AssociaCommercialista.Name = "AssociaCommercialista"
        Me.AssociaCommercialista.Size = New System.Drawing.Size(297, 48)
        Me.AssociaCommercialista.TabIndex = 0
        Me.AssociaCommercialista.TabStop = False
        Me.AssociaCommercialista.Text = "Associa Commercialista"
        Me.AssociaCommercialista.UseVisualStyleBackColor = True
        '
        'Disassocia
        '
        Me.Disassocia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Disassocia.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Disassocia.Image = CType(resources.GetObject("Disassocia.Image"), System.Drawing.Image)
        Me.Disassocia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Disassocia.Location = New System.Drawing.Point(4, 63)
        Me.Disassocia.Name = "Disassocia"
        Me.Disassocia.Size = New System.Drawing.Size(264, 34)
        Me.Disassocia.TabIndex = 1
        Me.Disassocia.TabStop = False
        Me.Disassocia.Text = "Rimuovi Associazione"
        Me.Disassocia.UseVisualStyleBackColor = True
        '
        'PartitaIvaCommercialista
        '
        Me.PartitaIvaCommercialista.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIvaCommercialista.Location = New System.Drawing.Point(27, 29)
        Me.PartitaIvaCommercialista.MaxLength = 11
        Me.PartitaIvaCommercialista.Name = "PartitaIvaCommercialista"
        Me.PartitaIvaCommercialista.Size = New System.Drawing.Size(261, 26)
        Me.PartitaIvaCommercialista.TabIndex = 2
        Me.PartitaIvaCommercialista.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PartitaIva
        '
        Me.PartitaIva.BackColor = System.Drawing.Color.White
        Me.PartitaIva.Enabled = False
        Me.PartitaIva.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartitaIva.Location = New System.Drawing.Point(27, 29)
        Me.PartitaIva.MaxLength = 11
        Me.PartitaIva.Name = "PartitaIva"
        Me.PartitaIva.Size = New System.Drawing.Size(261, 26)
        Me.PartitaIva.TabIndex = 3
        Me.PartitaIva.TabStop = False
        Me.PartitaIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(23, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "IT"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 19)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "IT"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.PartitaIva)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(295, 63)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(2, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(291, 16)
        Me.Label3.TabIndex = 315
        Me.Label3.Text = "Partita Iva Aziendale"
        '
        'InfoAssociazione
        '
        Me.InfoAssociazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InfoAssociazione.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoAssociazione.Image = CType(resources.GetObject("InfoAssociazione.Image"), System.Drawing.Image)
        Me.InfoAssociazione.Location = New System.Drawing.Point(267, 63)
        Me.InfoAssociazione.Name = "InfoAssociazione"
        Me.InfoAssociazione.Size = New System.Drawing.Size(33, 34)
        Me.InfoAssociazione.TabIndex = 8
        Me.InfoAssociazione.TabStop = False
        Me.InfoAssociazione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InfoAssociazione.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.PartitaIvaCommercialista)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 101)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(295, 63)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(2, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(291, 16)
        Me.Label4.TabIndex = 315
        Me.Label4.Text = "Partita Iva Commercialista"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(189, 10)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(102, 15)
        Me.LinkLabel1.TabIndex = 7
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.invoiceportal.example"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LinkLabel1)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 217)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(295, 31)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        '
        'F_IlPortaleDelCommercialista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(306, 254)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.InfoAssociazione)
        Me.Controls.Add(Me.Disassocia)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.AssociaCommercialista)
        Me.Controls.Add(Me.GroupBox3)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(322, 293)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(322, 293)
        Me.Name = "F_IlPortaleDelCommercialista"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Il Portale del Commercialista"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AssociaCommercialista As System.Windows.Forms.Button
    Friend WithEvents Disassocia As System.Windows.Forms.Button
    Friend WithEvents PartitaIvaCommercialista As System.Windows.Forms.TextBox
    Friend WithEvents PartitaIva As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents InfoAssociazione As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
End Class
