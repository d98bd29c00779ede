Partial Class F_StampaEtichette
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents GrigliaStampaEtichette As BelneNix.DataGridViewEnterChangeCellAndNotRow
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ArticoliConQtaMaggioreDi As System.Windows.Forms.TextBox
    Friend WithEvents AbilitaArticoliConQtaMaggioreDi As System.Windows.Forms.CheckBox
    Friend WithEvents LabelArticoliSelezionati As System.Windows.Forms.Label
    Friend WithEvents LabelEtichetteDaStampare As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents SoloArticoliCheMovimentanoIlMagazzino As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Listino As System.Windows.Forms.ComboBox
    Friend WithEvents TestoLibero As System.Windows.Forms.TextBox
    Friend WithEvents LabelTestoLibero As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents VisualizzaPrezzo As System.Windows.Forms.CheckBox
    Friend WithEvents VisualizzaDescrizioneLibera As System.Windows.Forms.CheckBox
    Friend WithEvents VisualizzaDescrizioneArticolo As System.Windows.Forms.CheckBox
    Friend WithEvents VisualizzaCodiceArticolo As System.Windows.Forms.CheckBox
    Friend WithEvents VisualizzaBarcode As System.Windows.Forms.CheckBox
    Friend WithEvents VisualizzaBarcodeNumerico As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents CPrezzo As System.Windows.Forms.TextBox
    Friend WithEvents DPrezzo As System.Windows.Forms.TextBox
    Friend WithEvents YPrezzo As System.Windows.Forms.TextBox
    Friend WithEvents XPrezzo As System.Windows.Forms.TextBox
    Friend WithEvents CDescrizioneLibera As System.Windows.Forms.TextBox
    Friend WithEvents DDescrizioneLibera As System.Windows.Forms.TextBox
    Friend WithEvents YDescrizioneLibera As System.Windows.Forms.TextBox
    Friend WithEvents XDescrizioneLibera As System.Windows.Forms.TextBox
    Friend WithEvents CDescrizioneArticolo As System.Windows.Forms.TextBox
    Friend WithEvents DDescrizioneArticolo As System.Windows.Forms.TextBox
    Friend WithEvents YDescrizioneArticolo As System.Windows.Forms.TextBox
End Class
