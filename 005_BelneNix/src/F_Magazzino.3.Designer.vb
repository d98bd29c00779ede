Partial Class F_Magazzino
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelCampo3 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo2 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo1 As System.Windows.Forms.Label
    Friend WithEvents Campo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Tutti2 As System.Windows.Forms.RadioButton
    Friend WithEvents SoloArticoliComposti As System.Windows.Forms.RadioButton
    Friend WithEvents SoloArticoli As System.Windows.Forms.RadioButton
    Friend WithEvents VisualizzaNonMovimentano As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxMagazzino As System.Windows.Forms.GroupBox
    Friend WithEvents CodiceMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents Magazzino As System.Windows.Forms.ComboBox
    Friend WithEvents LabelMagazzino As System.Windows.Forms.Label
    Friend WithEvents ImmagineVisualizzaGiacenze As System.Windows.Forms.Button
    Friend WithEvents CodiceAggiuntivo As System.Windows.Forms.TextBox
    Friend WithEvents LabelCampo5 As System.Windows.Forms.Label
    Friend WithEvents Campo5 As System.Windows.Forms.ComboBox
    Friend WithEvents CercaEsatta As System.Windows.Forms.RadioButton
    Friend WithEvents LabelCodiceAggiuntivo As System.Windows.Forms.Label
    Friend WithEvents LabelDescrizione As System.Windows.Forms.Label
    Friend WithEvents LabelCodice As System.Windows.Forms.Label
    Friend WithEvents LabelPrezzoA As System.Windows.Forms.Label
    Friend WithEvents LabelPrezzoDa As System.Windows.Forms.Label
    Friend WithEvents TimerStampa As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents TipologieMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalcolaValoreMagazzinoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NascondiColonneOrdinatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents UtilityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaListiniIvaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaArticoliVisualizzatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaStatoArticoliVisualizzatiInToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NonAttivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimentazioneGiacenzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
