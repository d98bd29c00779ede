Partial Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBoxCodiciABarre As System.Windows.Forms.GroupBox
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents CancellaTuttiCodiciABarre As System.Windows.Forms.Button
    Friend WithEvents InserisciCodiceABarre As System.Windows.Forms.Button
    Friend WithEvents GrigliaCodiciABarre As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ArticoloAttivo As System.Windows.Forms.CheckBox
    Friend WithEvents Indice As System.Windows.Forms.TextBox
    Friend WithEvents Descrizione As System.Windows.Forms.TextBox
    Friend WithEvents Codice As System.Windows.Forms.TextBox
    Friend WithEvents LabelCampo3 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo2 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo1 As System.Windows.Forms.Label
    Friend WithEvents Campo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ApplicaRicaricoVendita4 As System.Windows.Forms.Button
    Friend WithEvents RicaricoVendita4 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ApplicaRicaricoVendita3 As System.Windows.Forms.Button
    Friend WithEvents RicaricoVendita3 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents ApplicaRicaricoVendita2 As System.Windows.Forms.Button
    Friend WithEvents RicaricoVendita2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ApplicaRicaricoVendita1 As System.Windows.Forms.Button
    Friend WithEvents RicaricoVendita1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ApplicaRicaricoAcquisto As System.Windows.Forms.Button
    Friend WithEvents ApplicaScontoAcquisto As System.Windows.Forms.Button
    Friend WithEvents ScontoRicaricoAcquisto As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PrezzoVendita4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PrezzoVendita3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PrezzoVendita2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
