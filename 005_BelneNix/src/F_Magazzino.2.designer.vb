Partial Class F_Magazzino
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBoxElencoArticoli As System.Windows.Forms.GroupBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents Indice As System.Windows.Forms.TextBox
    Friend WithEvents ComboGruppo As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPrezzo As System.Windows.Forms.ComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents StampaElencoArticoli As System.Windows.Forms.Button
    Friend WithEvents MaxArticoliVisualizzati As System.Windows.Forms.ComboBox
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents LabelContatore As System.Windows.Forms.Label
    Friend WithEvents VisualizzaOrdinatiAFornitore As System.Windows.Forms.CheckBox
    Friend WithEvents VisualizzaOrdinatiDaCliente As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents NoQtaMaggioreDiZero As System.Windows.Forms.CheckBox
    Friend WithEvents NoQtaMinoreDiZero As System.Windows.Forms.CheckBox
    Friend WithEvents NoQtaUgualeAZero As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Tutti As System.Windows.Forms.RadioButton
    Friend WithEvents SoloNonAttivi As System.Windows.Forms.RadioButton
    Friend WithEvents SoloAttivi As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CercaInQualunqueParte As System.Windows.Forms.RadioButton
    Friend WithEvents CercaIniziali As System.Windows.Forms.RadioButton
    Friend WithEvents Descrizione As System.Windows.Forms.TextBox
    Friend WithEvents Codice As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PrezzoA As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PrezzoDa As System.Windows.Forms.TextBox
    Friend WithEvents NascondiPrezziDiversiDaZero As System.Windows.Forms.CheckBox
    Friend WithEvents NascondiPrezziZero As System.Windows.Forms.CheckBox
    Friend WithEvents ResetCampiRicerca As System.Windows.Forms.Button
    Friend WithEvents GroupBoxCampiRinominabili As Windows.Forms.GroupBox
    Friend WithEvents LabelCampo4 As Windows.Forms.Label
    Friend WithEvents Campo4 As Windows.Forms.ComboBox
End Class
