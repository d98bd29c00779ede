Partial Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxDurataIntervento As System.Windows.Forms.GroupBox
    Friend WithEvents DurataIntervento As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxGrigliaCalendarioAppuntamenti As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaTemp As System.Windows.Forms.DataGridView
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents LabelZonaDestinazione As System.Windows.Forms.Label
    Friend WithEvents ZonaDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxInformazioniArticolo As System.Windows.Forms.GroupBox
    Friend WithEvents LabelAccessoriArticolo As System.Windows.Forms.Label
    Friend WithEvents AccessoriArticolo As System.Windows.Forms.TextBox
    Friend WithEvents LabelSerialeArticolo As System.Windows.Forms.Label
    Friend WithEvents SerialeArticolo As System.Windows.Forms.TextBox
    Friend WithEvents ConfiguraModelloArticolo As System.Windows.Forms.Button
    Friend WithEvents LabelModelloArticolo As System.Windows.Forms.Label
    Friend WithEvents ModelloArticolo As System.Windows.Forms.ComboBox
    Friend WithEvents ConfiguraMarcaArticolo As System.Windows.Forms.Button
    Friend WithEvents LabelMarcaArticolo As System.Windows.Forms.Label
    Friend WithEvents MarcaArticolo As System.Windows.Forms.ComboBox
    Friend WithEvents ConfiguraDescrizioneArticolo As System.Windows.Forms.Button
    Friend WithEvents LabelDescrizioneArticolo As System.Windows.Forms.Label
    Friend WithEvents DescrizioneArticolo As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents LabelNoteArticolo As System.Windows.Forms.Label
    Friend WithEvents NoteArticolo As System.Windows.Forms.TextBox
    Friend WithEvents TotaleImponibile As System.Windows.Forms.TextBox
    Friend WithEvents TotaleIva As System.Windows.Forms.TextBox
    Friend WithEvents NonRiportareInterventoRiparazioneEffettuata As System.Windows.Forms.CheckBox
    Friend WithEvents IdWeb As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmail As System.Windows.Forms.Label
    Friend WithEvents Email As System.Windows.Forms.TextBox
    Friend WithEvents LinkVisualizzaSchedaOnLine As System.Windows.Forms.LinkLabel
    Friend WithEvents GrigliaRigheApp As System.Windows.Forms.DataGridView
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents CodiceDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents NonRiportareRiferimentoInterventoRiparazione As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxProblemiDiCalcoloSuScheda As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CreaSempreSchedaAnagrafica As System.Windows.Forms.CheckBox
End Class
