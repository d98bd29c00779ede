Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents Stato As System.Windows.Forms.TextBox
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents InserisciBanca As System.Windows.Forms.Button
    Friend WithEvents IndiceScadenza As System.Windows.Forms.TextBox
    Friend WithEvents NoteDocumento As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Aspetto As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Causale As System.Windows.Forms.ComboBox
    Friend WithEvents OraInizioTrasporto As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TrasportoAMezzoDi As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents DataInizioTrasporto As System.Windows.Forms.TextBox
    Friend WithEvents Peso As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Colli As System.Windows.Forms.TextBox
    Friend WithEvents Proprietario As System.Windows.Forms.TextBox
    Friend WithEvents Targa As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Modello As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents CodiceAutomezzo As System.Windows.Forms.ComboBox
    Friend WithEvents GruppoNumerazione As System.Windows.Forms.TextBox
    Friend WithEvents ReportDocumento As System.Windows.Forms.TextBox
    Friend WithEvents RagioneSocialeDestinazione As System.Windows.Forms.ComboBox
    Friend WithEvents NoteDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents TelefonoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents ProvinciaDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents ComuneDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents CapDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents IndirizzoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
End Class
