<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_CercaInGriglia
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
        Me.LabelCerca = New System.Windows.Forms.Label()
        Me.Cerca = New System.Windows.Forms.TextBox()
        Me.Griglia = New System.Windows.Forms.DataGridView()
        Me.Seleziona = New System.Windows.Forms.Button()
        Me.Annulla = New System.Windows.Forms.Button()
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelCerca
        '
        Me.LabelCerca.AutoSize = True
        Me.LabelCerca.Location = New System.Drawing.Point(8, 11)
        Me.LabelCerca.Name = "LabelCerca"
        Me.LabelCerca.Size = New System.Drawing.Size(35, 13)
        Me.LabelCerca.TabIndex = 0
        Me.LabelCerca.Text = "Cerca"
        '
        'Cerca
        '
        Me.Cerca.Location = New System.Drawing.Point(52, 8)
        Me.Cerca.Name = "Cerca"
        Me.Cerca.Size = New System.Drawing.Size(540, 20)
        Me.Cerca.TabIndex = 1
        '
        'Griglia
        '
        Me.Griglia.AllowUserToAddRows = False
        Me.Griglia.AllowUserToDeleteRows = False
        Me.Griglia.AllowUserToResizeRows = False
        Me.Griglia.BackgroundColor = System.Drawing.Color.White
        Me.Griglia.Location = New System.Drawing.Point(8, 36)
        Me.Griglia.MultiSelect = False
        Me.Griglia.Name = "Griglia"
        Me.Griglia.ReadOnly = True
        Me.Griglia.RowHeadersVisible = False
        Me.Griglia.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Griglia.Size = New System.Drawing.Size(584, 330)
        Me.Griglia.TabIndex = 2
        '
        'Seleziona
        '
        Me.Seleziona.Location = New System.Drawing.Point(436, 374)
        Me.Seleziona.Name = "Seleziona"
        Me.Seleziona.Size = New System.Drawing.Size(76, 23)
        Me.Seleziona.TabIndex = 3
        Me.Seleziona.Text = "Seleziona"
        Me.Seleziona.UseVisualStyleBackColor = True
        '
        'Annulla
        '
        Me.Annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Annulla.Location = New System.Drawing.Point(516, 374)
        Me.Annulla.Name = "Annulla"
        Me.Annulla.Size = New System.Drawing.Size(76, 23)
        Me.Annulla.TabIndex = 4
        Me.Annulla.Text = "Annulla"
        Me.Annulla.UseVisualStyleBackColor = True
        '
        'F_CercaInGriglia
        '
        Me.AcceptButton = Me.Seleziona
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Annulla
        Me.ClientSize = New System.Drawing.Size(600, 404)
        Me.Controls.Add(Me.Annulla)
        Me.Controls.Add(Me.Seleziona)
        Me.Controls.Add(Me.Griglia)
        Me.Controls.Add(Me.Cerca)
        Me.Controls.Add(Me.LabelCerca)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_CercaInGriglia"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BelneNix - Ricerca"
        CType(Me.Griglia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelCerca As System.Windows.Forms.Label
    Friend WithEvents Cerca As System.Windows.Forms.TextBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Seleziona As System.Windows.Forms.Button
    Friend WithEvents Annulla As System.Windows.Forms.Button
End Class
