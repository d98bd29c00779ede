Partial Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelRagioneSocialeDestinazione As System.Windows.Forms.Label
    Friend WithEvents RagioneSocialeDestinazione As System.Windows.Forms.ComboBox
    Friend WithEvents ResetCampiDestinazione As System.Windows.Forms.Button
    Friend WithEvents StampaFoglioAdesivoPerPacchi As System.Windows.Forms.Button
    Friend WithEvents ComuneTrovato2 As System.Windows.Forms.TextBox
    Friend WithEvents CapTrovato2 As System.Windows.Forms.TextBox
    Friend WithEvents ProvinciaTrovata2 As System.Windows.Forms.TextBox
    Friend WithEvents NoteDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents ProvinciaDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents ComuneDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents TelefonoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents StatoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents CapDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents LabelIndirizzoDestinazione As System.Windows.Forms.Label
    Friend WithEvents IndirizzoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents IndiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents CaricaAnagraficaGiaPresente As System.Windows.Forms.PictureBox
    Friend WithEvents InfoAnagrafica As System.Windows.Forms.Label
    Friend WithEvents TimerAggiornamentoAnagraficaTramiteWebService As System.Windows.Forms.Timer
    Friend WithEvents LabelCodiceIvaAssociatoAnagrafica As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxss As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBoxAnnotazioni As System.Windows.Forms.GroupBox
    Friend WithEvents Annotazioni As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxStatoIntervento As System.Windows.Forms.GroupBox
    Friend WithEvents StatoIntervento As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ConfiguraStatiInterventi As System.Windows.Forms.Button
    Friend WithEvents GroupBoxInterventoRiparazioneRichiesta As System.Windows.Forms.GroupBox
    Friend WithEvents LabelInterventoRiparazioneRichiesta As System.Windows.Forms.Label
    Friend WithEvents InterventoRiparazioneRichiesta As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxInterventoRiparazioneEffettuata As System.Windows.Forms.GroupBox
    Friend WithEvents LabelInterventoRiparazioneEffettuata As System.Windows.Forms.Label
    Friend WithEvents InterventoRiparazioneEffettuata As System.Windows.Forms.TextBox
End Class
