Imports Microsoft.VisualBasic.PowerPacks
Imports System.Windows.Forms.DataVisualization.Charting
Partial Class F_RegistroIva
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBoxTrimestre As System.Windows.Forms.GroupBox
    Friend WithEvents Trimestre As System.Windows.Forms.ComboBox
    Friend WithEvents Annuale As System.Windows.Forms.RadioButton
    Friend WithEvents Trimestrale As System.Windows.Forms.RadioButton
    Friend WithEvents Mensile As System.Windows.Forms.RadioButton
    Friend WithEvents Anno As System.Windows.Forms.ComboBox
    Friend WithEvents Mese As System.Windows.Forms.ComboBox
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents IvaACredito As System.Windows.Forms.Label
    Friend WithEvents IvaADebito As Label
    Friend WithEvents LabelADebito As Label
    Friend WithEvents LabelSaldoPrecedente As Label
    Friend WithEvents LabelAccontoVersato As Label
    Friend WithEvents AccontoGiaVersato As TextBox
    Friend WithEvents IvaDaVersareACredito As Label
    Friend WithEvents IvaDaVersareADebito As Label
    Friend WithEvents SaldoPrecedenteACredito As TextBox
    Friend WithEvents SaldoPrecedenteADebito As TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RiportaCreditoInPeriodoSuccessivo As Button
    Friend WithEvents GroupBoxCalcoli As GroupBox
    Friend WithEvents LabelMaggiorazione3 As Label
    Friend WithEvents Maggiorazione As TextBox
    Friend WithEvents LabelMaggiorazione As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Griglia As DataGridView
    Friend WithEvents ImmagineApriDoc As Button
    Friend WithEvents ImmagineBianca As PictureBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents OrdinamentoDecrescente As RadioButton
    Friend WithEvents Label6 As Label
    Friend WithEvents OrdinamentoCrescente As RadioButton
    Friend WithEvents RiportaDebitoInPeriodoSuccessivo As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents GrigliaTotali As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents MenuStrip2 As MenuStrip
    Friend WithEvents Chiudi As ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As Label
    Friend WithEvents Stampa As ToolStripMenuItem
    Friend WithEvents LiquidazioneIvaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RegistroIvaVenditeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RegistroIvaAcquistiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RegistroIvaCorrispettiviToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RiallineaSituazioneIvaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProgressBarMenu As ProgressBar
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBoxMese As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents LabelACredito As Label
End Class
