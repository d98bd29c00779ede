<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Calendario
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F_Calendario))
        Me.Calendario = New System.Windows.Forms.MonthCalendar()
        Me.Accetta = New System.Windows.Forms.Button()
        Me.Cancella = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Calendario
        '
        Me.Calendario.BackColor = System.Drawing.SystemColors.Control
        Me.Calendario.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Calendario.Location = New System.Drawing.Point(1, 1)
        Me.Calendario.Name = "Calendario"
        Me.Calendario.TabIndex = 0
        '
        'Accetta
        '
        Me.Accetta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Accetta.Image = CType(resources.GetObject("Accetta.Image"), System.Drawing.Image)
        Me.Accetta.Location = New System.Drawing.Point(81, 162)
        Me.Accetta.Name = "Accetta"
        Me.Accetta.Size = New System.Drawing.Size(147, 30)
        Me.Accetta.TabIndex = 2
        Me.Accetta.UseVisualStyleBackColor = True
        '
        'Cancella
        '
        Me.Cancella.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cancella.Image = CType(resources.GetObject("Cancella.Image"), System.Drawing.Image)
        Me.Cancella.Location = New System.Drawing.Point(1, 162)
        Me.Cancella.Name = "Cancella"
        Me.Cancella.Size = New System.Drawing.Size(81, 30)
        Me.Cancella.TabIndex = 1
        Me.Cancella.UseVisualStyleBackColor = True
        '
        'F_Calendario
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(230, 193)
        Me.Controls.Add(Me.Accetta)
        Me.Controls.Add(Me.Calendario)
        Me.Controls.Add(Me.Cancella)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_Calendario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calendario"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Calendario As System.Windows.Forms.MonthCalendar
    Friend WithEvents Accetta As System.Windows.Forms.Button
    Friend WithEvents Cancella As System.Windows.Forms.Button
End Class
