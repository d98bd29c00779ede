Partial Class F_TabellaDocumenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImpostaDocumentiDefault As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents IndiceSelezione As System.Windows.Forms.TextBox
    Friend WithEvents Attivo As System.Windows.Forms.CheckBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Gruppo As System.Windows.Forms.ComboBox
    Friend WithEvents Documento As System.Windows.Forms.ComboBox
    Friend WithEvents Serie As System.Windows.Forms.ComboBox
    Friend WithEvents DocumentoACliente As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ScaricaMagazzino As System.Windows.Forms.CheckBox
    Friend WithEvents CaricaMagazzino As System.Windows.Forms.CheckBox
    Friend WithEvents OrdinaAFornitoreMagazzino As System.Windows.Forms.CheckBox
    Friend WithEvents ImpegnaMagazzino As System.Windows.Forms.CheckBox
    Friend WithEvents OrdinaDaClienteMagazzino As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CreaCredito As System.Windows.Forms.CheckBox
    Friend WithEvents CreaDebito As System.Windows.Forms.CheckBox
    Friend WithEvents DocumentoAFornitore As System.Windows.Forms.CheckBox
    Friend WithEvents ModelloDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents DocumentoDaTerzi As System.Windows.Forms.CheckBox
    Friend WithEvents DatiAccompagnatori As System.Windows.Forms.CheckBox
    Friend WithEvents GestioneEvaso As System.Windows.Forms.CheckBox
    Friend WithEvents Tipologia As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Destinazione As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents PercentualeRicaricoVendita5 As System.Windows.Forms.TextBox
    Friend WithEvents PercentualeRicaricoVendita4 As System.Windows.Forms.TextBox
    Friend WithEvents PercentualeRicaricoVendita3 As System.Windows.Forms.TextBox
    Friend WithEvents PercentualeRicaricoVendita2 As System.Windows.Forms.TextBox
    Friend WithEvents PercentualeRicaricoVendita1 As System.Windows.Forms.TextBox
    Friend WithEvents PercentualeRicaricoAcquisto As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents PrezzoRicaricoVendita5 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PrezzoRicaricoVendita4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PrezzoRicaricoVendita3 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PrezzoRicaricoVendita2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
