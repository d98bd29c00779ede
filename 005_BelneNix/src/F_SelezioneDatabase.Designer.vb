<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_SelezioneDatabase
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
        Me.GroupBoxDatabase = New System.Windows.Forms.GroupBox()
        Me.ModificaElenco = New System.Windows.Forms.Button()
        Me.NomeDatabase = New System.Windows.Forms.ComboBox()
        Me.TipoDatabaseCloud = New System.Windows.Forms.RadioButton()
        Me.TipoDatabaseLocale = New System.Windows.Forms.RadioButton()
        Me.GroupBoxServerLocale = New System.Windows.Forms.GroupBox()
        Me.PasswordMySqlLocale = New System.Windows.Forms.TextBox()
        Me.LabelPassword = New System.Windows.Forms.Label()
        Me.UtenteMySqlLocale = New System.Windows.Forms.TextBox()
        Me.LabelUtente = New System.Windows.Forms.Label()
        Me.PortaMySqlLocale = New System.Windows.Forms.TextBox()
        Me.LabelPorta = New System.Windows.Forms.Label()
        Me.IPMySqlLocale = New System.Windows.Forms.TextBox()
        Me.LabelServer = New System.Windows.Forms.Label()
        Me.ProgressBarAggiornamento = New System.Windows.Forms.ProgressBar()
        Me.LabelStato = New System.Windows.Forms.Label()
        Me.Accedi = New System.Windows.Forms.Button()
        Me.Esci = New System.Windows.Forms.Button()
        Me.GroupBoxDatabase.SuspendLayout()
        Me.GroupBoxServerLocale.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxDatabase
        '
        Me.GroupBoxDatabase.Controls.Add(Me.ModificaElenco)
        Me.GroupBoxDatabase.Controls.Add(Me.NomeDatabase)
        Me.GroupBoxDatabase.Controls.Add(Me.TipoDatabaseCloud)
        Me.GroupBoxDatabase.Controls.Add(Me.TipoDatabaseLocale)
        Me.GroupBoxDatabase.Location = New System.Drawing.Point(6, 0)
        Me.GroupBoxDatabase.Name = "GroupBoxDatabase"
        Me.GroupBoxDatabase.Size = New System.Drawing.Size(360, 78)
        Me.GroupBoxDatabase.TabIndex = 0
        Me.GroupBoxDatabase.TabStop = False
        Me.GroupBoxDatabase.Text = "Database"
        '
        'TipoDatabaseLocale
        '
        Me.TipoDatabaseLocale.AutoSize = True
        Me.TipoDatabaseLocale.Checked = True
        Me.TipoDatabaseLocale.Location = New System.Drawing.Point(10, 19)
        Me.TipoDatabaseLocale.Name = "TipoDatabaseLocale"
        Me.TipoDatabaseLocale.Size = New System.Drawing.Size(122, 17)
        Me.TipoDatabaseLocale.TabIndex = 0
        Me.TipoDatabaseLocale.TabStop = True
        Me.TipoDatabaseLocale.Text = "Database locale"
        Me.TipoDatabaseLocale.UseVisualStyleBackColor = True
        '
        'TipoDatabaseCloud
        '
        Me.TipoDatabaseCloud.AutoSize = True
        Me.TipoDatabaseCloud.Location = New System.Drawing.Point(150, 19)
        Me.TipoDatabaseCloud.Name = "TipoDatabaseCloud"
        Me.TipoDatabaseCloud.Size = New System.Drawing.Size(122, 17)
        Me.TipoDatabaseCloud.TabIndex = 1
        Me.TipoDatabaseCloud.Text = "Database in cloud"
        Me.TipoDatabaseCloud.UseVisualStyleBackColor = True
        '
        'NomeDatabase
        '
        Me.NomeDatabase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.NomeDatabase.FormattingEnabled = True
        Me.NomeDatabase.Location = New System.Drawing.Point(10, 44)
        Me.NomeDatabase.Name = "NomeDatabase"
        Me.NomeDatabase.Size = New System.Drawing.Size(262, 21)
        Me.NomeDatabase.TabIndex = 2
        '
        'ModificaElenco
        '
        Me.ModificaElenco.Location = New System.Drawing.Point(278, 43)
        Me.ModificaElenco.Name = "ModificaElenco"
        Me.ModificaElenco.Size = New System.Drawing.Size(74, 23)
        Me.ModificaElenco.TabIndex = 3
        Me.ModificaElenco.Text = "Elenco ..."
        Me.ModificaElenco.UseVisualStyleBackColor = True
        '
        'GroupBoxServerLocale
        '
        Me.GroupBoxServerLocale.Controls.Add(Me.PasswordMySqlLocale)
        Me.GroupBoxServerLocale.Controls.Add(Me.LabelPassword)
        Me.GroupBoxServerLocale.Controls.Add(Me.UtenteMySqlLocale)
        Me.GroupBoxServerLocale.Controls.Add(Me.LabelUtente)
        Me.GroupBoxServerLocale.Controls.Add(Me.PortaMySqlLocale)
        Me.GroupBoxServerLocale.Controls.Add(Me.LabelPorta)
        Me.GroupBoxServerLocale.Controls.Add(Me.IPMySqlLocale)
        Me.GroupBoxServerLocale.Controls.Add(Me.LabelServer)
        Me.GroupBoxServerLocale.Location = New System.Drawing.Point(6, 82)
        Me.GroupBoxServerLocale.Name = "GroupBoxServerLocale"
        Me.GroupBoxServerLocale.Size = New System.Drawing.Size(360, 74)
        Me.GroupBoxServerLocale.TabIndex = 1
        Me.GroupBoxServerLocale.TabStop = False
        Me.GroupBoxServerLocale.Text = "Server MySql locale"
        '
        'LabelServer
        '
        Me.LabelServer.AutoSize = True
        Me.LabelServer.Location = New System.Drawing.Point(7, 22)
        Me.LabelServer.Name = "LabelServer"
        Me.LabelServer.Size = New System.Drawing.Size(38, 13)
        Me.LabelServer.TabIndex = 0
        Me.LabelServer.Text = "Server"
        '
        'IPMySqlLocale
        '
        Me.IPMySqlLocale.Location = New System.Drawing.Point(58, 19)
        Me.IPMySqlLocale.Name = "IPMySqlLocale"
        Me.IPMySqlLocale.Size = New System.Drawing.Size(160, 20)
        Me.IPMySqlLocale.TabIndex = 1
        '
        'LabelPorta
        '
        Me.LabelPorta.AutoSize = True
        Me.LabelPorta.Location = New System.Drawing.Point(232, 22)
        Me.LabelPorta.Name = "LabelPorta"
        Me.LabelPorta.Size = New System.Drawing.Size(32, 13)
        Me.LabelPorta.TabIndex = 2
        Me.LabelPorta.Text = "Porta"
        '
        'PortaMySqlLocale
        '
        Me.PortaMySqlLocale.Location = New System.Drawing.Point(278, 19)
        Me.PortaMySqlLocale.Name = "PortaMySqlLocale"
        Me.PortaMySqlLocale.Size = New System.Drawing.Size(74, 20)
        Me.PortaMySqlLocale.TabIndex = 3
        '
        'LabelUtente
        '
        Me.LabelUtente.AutoSize = True
        Me.LabelUtente.Location = New System.Drawing.Point(7, 48)
        Me.LabelUtente.Name = "LabelUtente"
        Me.LabelUtente.Size = New System.Drawing.Size(39, 13)
        Me.LabelUtente.TabIndex = 4
        Me.LabelUtente.Text = "Utente"
        '
        'UtenteMySqlLocale
        '
        Me.UtenteMySqlLocale.Location = New System.Drawing.Point(58, 45)
        Me.UtenteMySqlLocale.Name = "UtenteMySqlLocale"
        Me.UtenteMySqlLocale.Size = New System.Drawing.Size(110, 20)
        Me.UtenteMySqlLocale.TabIndex = 5
        '
        'LabelPassword
        '
        Me.LabelPassword.AutoSize = True
        Me.LabelPassword.Location = New System.Drawing.Point(178, 48)
        Me.LabelPassword.Name = "LabelPassword"
        Me.LabelPassword.Size = New System.Drawing.Size(53, 13)
        Me.LabelPassword.TabIndex = 6
        Me.LabelPassword.Text = "Password"
        '
        'PasswordMySqlLocale
        '
        Me.PasswordMySqlLocale.Location = New System.Drawing.Point(242, 45)
        Me.PasswordMySqlLocale.Name = "PasswordMySqlLocale"
        Me.PasswordMySqlLocale.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordMySqlLocale.Size = New System.Drawing.Size(110, 20)
        Me.PasswordMySqlLocale.TabIndex = 7
        '
        'LabelStato
        '
        Me.LabelStato.ForeColor = System.Drawing.Color.Gray
        Me.LabelStato.Location = New System.Drawing.Point(8, 162)
        Me.LabelStato.Name = "LabelStato"
        Me.LabelStato.Size = New System.Drawing.Size(356, 16)
        Me.LabelStato.TabIndex = 2
        '
        'ProgressBarAggiornamento
        '
        Me.ProgressBarAggiornamento.Location = New System.Drawing.Point(6, 181)
        Me.ProgressBarAggiornamento.Name = "ProgressBarAggiornamento"
        Me.ProgressBarAggiornamento.Size = New System.Drawing.Size(360, 14)
        Me.ProgressBarAggiornamento.TabIndex = 3
        '
        'Accedi
        '
        Me.Accedi.Location = New System.Drawing.Point(210, 202)
        Me.Accedi.Name = "Accedi"
        Me.Accedi.Size = New System.Drawing.Size(75, 25)
        Me.Accedi.TabIndex = 4
        Me.Accedi.Text = "Accedi"
        Me.Accedi.UseVisualStyleBackColor = True
        '
        'Esci
        '
        Me.Esci.Location = New System.Drawing.Point(291, 202)
        Me.Esci.Name = "Esci"
        Me.Esci.Size = New System.Drawing.Size(75, 25)
        Me.Esci.TabIndex = 5
        Me.Esci.Text = "Esci"
        Me.Esci.UseVisualStyleBackColor = True
        '
        'F_SelezioneDatabase
        '
        Me.AcceptButton = Me.Accedi
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 234)
        Me.Controls.Add(Me.Esci)
        Me.Controls.Add(Me.Accedi)
        Me.Controls.Add(Me.ProgressBarAggiornamento)
        Me.Controls.Add(Me.LabelStato)
        Me.Controls.Add(Me.GroupBoxServerLocale)
        Me.Controls.Add(Me.GroupBoxDatabase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F_SelezioneDatabase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BelneNix - Selezione database"
        Me.GroupBoxDatabase.ResumeLayout(False)
        Me.GroupBoxDatabase.PerformLayout()
        Me.GroupBoxServerLocale.ResumeLayout(False)
        Me.GroupBoxServerLocale.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxDatabase As System.Windows.Forms.GroupBox
    Friend WithEvents TipoDatabaseLocale As System.Windows.Forms.RadioButton
    Friend WithEvents TipoDatabaseCloud As System.Windows.Forms.RadioButton
    Friend WithEvents NomeDatabase As System.Windows.Forms.ComboBox
    Friend WithEvents ModificaElenco As System.Windows.Forms.Button
    Friend WithEvents GroupBoxServerLocale As System.Windows.Forms.GroupBox
    Friend WithEvents LabelServer As System.Windows.Forms.Label
    Friend WithEvents IPMySqlLocale As System.Windows.Forms.TextBox
    Friend WithEvents LabelPorta As System.Windows.Forms.Label
    Friend WithEvents PortaMySqlLocale As System.Windows.Forms.TextBox
    Friend WithEvents LabelUtente As System.Windows.Forms.Label
    Friend WithEvents UtenteMySqlLocale As System.Windows.Forms.TextBox
    Friend WithEvents LabelPassword As System.Windows.Forms.Label
    Friend WithEvents PasswordMySqlLocale As System.Windows.Forms.TextBox
    Friend WithEvents LabelStato As System.Windows.Forms.Label
    Friend WithEvents ProgressBarAggiornamento As System.Windows.Forms.ProgressBar
    Friend WithEvents Accedi As System.Windows.Forms.Button
    Friend WithEvents Esci As System.Windows.Forms.Button
End Class
