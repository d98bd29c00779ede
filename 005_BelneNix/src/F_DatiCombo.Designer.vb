<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_DatiCombo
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelTitolo = New System.Windows.Forms.Label()
        Me.Descrizione = New System.Windows.Forms.TextBox()
        Me.Inserisci = New System.Windows.Forms.Button()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.CancellaTutti = New System.Windows.Forms.Button()
        Me.Chiudi = New System.Windows.Forms.Button()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelTitolo
        '
        Me.LabelTitolo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTitolo.ForeColor = System.Drawing.Color.Gray
        Me.LabelTitolo.Location = New System.Drawing.Point(8, 8)
        Me.LabelTitolo.Name = "LabelTitolo"
        Me.LabelTitolo.Size = New System.Drawing.Size(368, 18)
        Me.LabelTitolo.TabIndex = 0
        Me.LabelTitolo.Text = "Elenco"
        '
        'Descrizione
        '
        Me.Descrizione.Location = New System.Drawing.Point(8, 32)
        Me.Descrizione.MaxLength = 255
        Me.Descrizione.Name = "Descrizione"
        Me.Descrizione.Size = New System.Drawing.Size(286, 20)
        Me.Descrizione.TabIndex = 1
        '
        'Inserisci
        '
        Me.Inserisci.Location = New System.Drawing.Point(300, 30)
        Me.Inserisci.Name = "Inserisci"
        Me.Inserisci.Size = New System.Drawing.Size(76, 23)
        Me.Inserisci.TabIndex = 2
        Me.Inserisci.Text = "Inserisci"
        Me.Inserisci.UseVisualStyleBackColor = True
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.BackgroundColor = System.Drawing.Color.White
        Me.Griglia.ColumnHeadersVisible = False
        Me.Griglia.Location = New System.Drawing.Point(8, 60)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.Size = New System.Drawing.Size(368, 250)
        Me.Griglia.TabIndex = 3
        '
        'CancellaTutti
        '
        Me.CancellaTutti.Location = New System.Drawing.Point(8, 318)
        Me.CancellaTutti.Name = "CancellaTutti"
        Me.CancellaTutti.Size = New System.Drawing.Size(100, 23)
        Me.CancellaTutti.TabIndex = 4
        Me.CancellaTutti.Text = "Cancella tutti"
        Me.CancellaTutti.UseVisualStyleBackColor = True
        '
        'Chiudi
        '
        Me.Chiudi.Location = New System.Drawing.Point(300, 318)
        Me.Chiudi.Name = "Chiudi"
        Me.Chiudi.Size = New System.Drawing.Size(76, 23)
        Me.Chiudi.TabIndex = 5
        Me.Chiudi.Text = "Chiudi"
        Me.Chiudi.UseVisualStyleBackColor = True
        '
        'F_DatiCombo
        '
        Me.AcceptButton = Me.Inserisci
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 348)
        Me.Controls.Add(Me.Chiudi)
        Me.Controls.Add(Me.CancellaTutti)
        Me.Controls.Add(Me.Griglia)
        Me.Controls.Add(Me.Inserisci)
        Me.Controls.Add(Me.Descrizione)
        Me.Controls.Add(Me.LabelTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_DatiCombo"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BelneNix - Dati elenco"
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelTitolo As System.Windows.Forms.Label
    Friend WithEvents Descrizione As System.Windows.Forms.TextBox
    Friend WithEvents Inserisci As System.Windows.Forms.Button
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents CancellaTutti As System.Windows.Forms.Button
    Friend WithEvents Chiudi As System.Windows.Forms.Button
End Class
