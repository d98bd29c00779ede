Partial Class F_LorvoTiaLPL80107
    Inherits System.Windows.Forms.Form

    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Commessa As System.Windows.Forms.TextBox
    Friend WithEvents GrigliaLavorazioniDaInviare As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents InviaCommesse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UrlFTPDownload As System.Windows.Forms.TextBox
    Friend WithEvents PasswordFTP As System.Windows.Forms.TextBox
    Friend WithEvents UserFTP As System.Windows.Forms.TextBox
    Friend WithEvents TESTDownload As System.Windows.Forms.Button
    Friend WithEvents UrlFTPUpload As System.Windows.Forms.TextBox
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents ResetCampiAnagrafica As System.Windows.Forms.Button
    Friend WithEvents RagioneSociale As System.Windows.Forms.ComboBox
    Friend WithEvents IndiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents MQTotali As System.Windows.Forms.TextBox
    Friend WithEvents Formato As System.Windows.Forms.ComboBox
    Friend WithEvents ConfiguraFormati As System.Windows.Forms.Button
    Friend WithEvents Inserisci As System.Windows.Forms.Button
    Friend WithEvents Data As System.Windows.Forms.TextBox
    Friend WithEvents Indice As System.Windows.Forms.TextBox
    Friend WithEvents AggiornaSituazione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SbloccaParametri As System.Windows.Forms.Button
    Friend WithEvents Stato As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents IndiceCommesseFuture As System.Windows.Forms.TextBox
    Friend WithEvents DataCommesseFuture As System.Windows.Forms.TextBox
    Friend WithEvents InserisciCommesseFuture As System.Windows.Forms.Button
    Friend WithEvents ConfiguraFormatiCommesseFuture As System.Windows.Forms.Button
    Friend WithEvents FormatoCommesseFuture As System.Windows.Forms.ComboBox
    Friend WithEvents MQTotaliCommesseFuture As System.Windows.Forms.TextBox
    Friend WithEvents IndiceAnagraficaCommesseFuture As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceAnagraficaCommesseFuture As System.Windows.Forms.TextBox
    Friend WithEvents ResetCampiAnagraficaCommesseFuture As System.Windows.Forms.Button
    Friend WithEvents RagioneSocialeCommesseFuture As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CommessaCommesseFuture As System.Windows.Forms.TextBox
End Class
