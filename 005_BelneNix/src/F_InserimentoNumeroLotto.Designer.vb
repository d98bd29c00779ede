<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_InserimentoNumeroLotto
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
        Me.LabelArticolo = New System.Windows.Forms.Label()
        Me.CodiceArticolo = New System.Windows.Forms.TextBox()
        Me.GrigliaLotti = New System.Windows.Forms.DataGridView()
        Me.LabelNumeroLotto = New System.Windows.Forms.Label()
        Me.NumeroLotto = New System.Windows.Forms.TextBox()
        Me.LabelScadenzaLotto = New System.Windows.Forms.Label()
        Me.ScadenzaLotto = New System.Windows.Forms.TextBox()
        Me.Conferma = New System.Windows.Forms.Button()
        Me.Annulla = New System.Windows.Forms.Button()
        CType(Me.GrigliaLotti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelArticolo
        '
        Me.LabelArticolo.AutoSize = True
        Me.LabelArticolo.Location = New System.Drawing.Point(8, 11)
        Me.LabelArticolo.Name = "LabelArticolo"
        Me.LabelArticolo.Size = New System.Drawing.Size(42, 13)
        Me.LabelArticolo.TabIndex = 0
        Me.LabelArticolo.Text = "Articolo"
        '
        'CodiceArticolo
        '
        Me.CodiceArticolo.Location = New System.Drawing.Point(86, 8)
        Me.CodiceArticolo.Name = "CodiceArticolo"
        Me.CodiceArticolo.ReadOnly = True
        Me.CodiceArticolo.Size = New System.Drawing.Size(226, 20)
        Me.CodiceArticolo.TabIndex = 1
        Me.CodiceArticolo.TabStop = False
        '
        'GrigliaLotti
        '
        Me.GrigliaLotti.AllowUserToAddRows = False
        Me.GrigliaLotti.AllowUserToDeleteRows = False
        Me.GrigliaLotti.AllowUserToResizeRows = False
        Me.GrigliaLotti.BackgroundColor = System.Drawing.Color.White
        Me.GrigliaLotti.Location = New System.Drawing.Point(8, 36)
        Me.GrigliaLotti.MultiSelect = False
        Me.GrigliaLotti.Name = "GrigliaLotti"
        Me.GrigliaLotti.ReadOnly = True
        Me.GrigliaLotti.RowHeadersVisible = False
        Me.GrigliaLotti.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrigliaLotti.Size = New System.Drawing.Size(304, 180)
        Me.GrigliaLotti.TabIndex = 2
        '
        'LabelNumeroLotto
        '
        Me.LabelNumeroLotto.AutoSize = True
        Me.LabelNumeroLotto.Location = New System.Drawing.Point(8, 227)
        Me.LabelNumeroLotto.Name = "LabelNumeroLotto"
        Me.LabelNumeroLotto.Size = New System.Drawing.Size(68, 13)
        Me.LabelNumeroLotto.TabIndex = 3
        Me.LabelNumeroLotto.Text = "Numero lotto"
        '
        'NumeroLotto
        '
        Me.NumeroLotto.Location = New System.Drawing.Point(86, 224)
        Me.NumeroLotto.Name = "NumeroLotto"
        Me.NumeroLotto.Size = New System.Drawing.Size(226, 20)
        Me.NumeroLotto.TabIndex = 4
        '
        'LabelScadenzaLotto
        '
        Me.LabelScadenzaLotto.AutoSize = True
        Me.LabelScadenzaLotto.Location = New System.Drawing.Point(8, 253)
        Me.LabelScadenzaLotto.Name = "LabelScadenzaLotto"
        Me.LabelScadenzaLotto.Size = New System.Drawing.Size(53, 13)
        Me.LabelScadenzaLotto.TabIndex = 5
        Me.LabelScadenzaLotto.Text = "Scadenza"
        '
        'ScadenzaLotto
        '
        Me.ScadenzaLotto.Location = New System.Drawing.Point(86, 250)
        Me.ScadenzaLotto.Name = "ScadenzaLotto"
        Me.ScadenzaLotto.Size = New System.Drawing.Size(100, 20)
        Me.ScadenzaLotto.TabIndex = 6
        '
        'Conferma
        '
        Me.Conferma.Location = New System.Drawing.Point(156, 280)
        Me.Conferma.Name = "Conferma"
        Me.Conferma.Size = New System.Drawing.Size(76, 23)
        Me.Conferma.TabIndex = 7
        Me.Conferma.Text = "Conferma"
        Me.Conferma.UseVisualStyleBackColor = True
        '
        'Annulla
        '
        Me.Annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Annulla.Location = New System.Drawing.Point(236, 280)
        Me.Annulla.Name = "Annulla"
        Me.Annulla.Size = New System.Drawing.Size(76, 23)
        Me.Annulla.TabIndex = 8
        Me.Annulla.Text = "Annulla"
        Me.Annulla.UseVisualStyleBackColor = True
        '
        'F_InserimentoNumeroLotto
        '
        Me.AcceptButton = Me.Conferma
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Annulla
        Me.ClientSize = New System.Drawing.Size(320, 310)
        Me.Controls.Add(Me.Annulla)
        Me.Controls.Add(Me.Conferma)
        Me.Controls.Add(Me.ScadenzaLotto)
        Me.Controls.Add(Me.LabelScadenzaLotto)
        Me.Controls.Add(Me.NumeroLotto)
        Me.Controls.Add(Me.LabelNumeroLotto)
        Me.Controls.Add(Me.GrigliaLotti)
        Me.Controls.Add(Me.CodiceArticolo)
        Me.Controls.Add(Me.LabelArticolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_InserimentoNumeroLotto"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BelneNix - Lotto"
        CType(Me.GrigliaLotti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelArticolo As System.Windows.Forms.Label
    Friend WithEvents CodiceArticolo As System.Windows.Forms.TextBox
    Friend WithEvents GrigliaLotti As System.Windows.Forms.DataGridView
    Friend WithEvents LabelNumeroLotto As System.Windows.Forms.Label
    Friend WithEvents NumeroLotto As System.Windows.Forms.TextBox
    Friend WithEvents LabelScadenzaLotto As System.Windows.Forms.Label
    Friend WithEvents ScadenzaLotto As System.Windows.Forms.TextBox
    Friend WithEvents Conferma As System.Windows.Forms.Button
    Friend WithEvents Annulla As System.Windows.Forms.Button
End Class
