Partial Class F_SpostamentoArticoli
    Inherits System.Windows.Forms.Form

    Friend WithEvents Indice As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    Friend WithEvents Annotazioni As System.Windows.Forms.TextBox

    Friend WithEvents GrigliaSpostamento As BelneNix.DataGridViewEnterChangeCellAndNotRow

    Friend WithEvents TimerColonnaQta As System.Windows.Forms.Timer

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

    Friend WithEvents MagazzinoArrivo As System.Windows.Forms.ComboBox

    Friend WithEvents LabelMagazzino As System.Windows.Forms.Label

    Friend WithEvents MagazzinoPartenza As System.Windows.Forms.ComboBox

    Friend WithEvents CodiceMagazzinoPartenza As System.Windows.Forms.ComboBox

    Friend WithEvents CodiceMagazzinoArrivo As System.Windows.Forms.ComboBox

    Friend WithEvents Label4 As System.Windows.Forms.Label

    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents InserisciArticoliInGriglia As System.Windows.Forms.Button

    Friend WithEvents QtaProposta As System.Windows.Forms.TextBox

    Friend WithEvents ArticoliConQtaMaggioreDi As System.Windows.Forms.TextBox

    Friend WithEvents AbilitaArticoliConQtaMaggioreDi As System.Windows.Forms.CheckBox

    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents InserisciGiacenzaArticolo As System.Windows.Forms.RadioButton
    Friend WithEvents InserisciQtaManuale As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    Friend WithEvents GrigliaTotaleArticoli As System.Windows.Forms.DataGridView
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Indietro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Avanti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaSpostamentoArticoli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaSpostamentoArticoli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuovoSpostamentoArticoli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaSpostamentoArticoli As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TipoSpostamentoArticoli As System.Windows.Forms.TextBox
    Friend WithEvents CodiceSpostamentoArticoli As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumeroSpostamentoArticoli As System.Windows.Forms.TextBox
    Friend WithEvents DataSpostamentoArticoli As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents DataRiferimentoSpostamentoArticoli As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCampiRinominabili As System.Windows.Forms.GroupBox
End Class
