Partial Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents Campo4 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents InserisciArticolo As System.Windows.Forms.Button
    Friend WithEvents AggiungiArticolo As System.Windows.Forms.Button
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents QtaInserimentoArticoloInGriglia As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents IvaInclusa As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents TotaleImponibile As System.Windows.Forms.TextBox
    Friend WithEvents TotaleIva As System.Windows.Forms.TextBox
    Friend WithEvents TotaleDocumento As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents InfoArticoloNonDisponibile As System.Windows.Forms.Label
    Friend WithEvents TimerColonnaDescrizione As System.Windows.Forms.Timer
    Friend WithEvents TimerColonnaQta As System.Windows.Forms.Timer
    Friend WithEvents TimerArticoloNonDisponibile As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxMagazzino As System.Windows.Forms.GroupBox
    Friend WithEvents VisualizzaMagazziniInRighe As System.Windows.Forms.CheckBox
    Friend WithEvents LabelMagazzino As System.Windows.Forms.Label
    Friend WithEvents CodiceMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents Magazzino As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Listino As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ApriMagazzino As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CodicePagamento As System.Windows.Forms.ComboBox
    Friend WithEvents Pagamento As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GruppoNumerazionePrimoDocumento As System.Windows.Forms.TextBox
    Friend WithEvents CodicePrimoDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents TipoPrimoDocumento As System.Windows.Forms.TextBox
    Friend WithEvents Documento As System.Windows.Forms.ComboBox
    Friend WithEvents SeriePrimoDocumento As System.Windows.Forms.TextBox
    Friend WithEvents NumeroPrimoDocumento As System.Windows.Forms.TextBox
    Friend WithEvents DataPrimoDocumento As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelFattureDaCreare As System.Windows.Forms.Label
    Friend WithEvents CreaDocumenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NonUtilizzarePagamentoCliente As System.Windows.Forms.CheckBox
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer

End Class
