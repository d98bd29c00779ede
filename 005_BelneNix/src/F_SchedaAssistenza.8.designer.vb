Partial Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    Friend WithEvents RigheAssistenza As BelneNix.DataGridViewEnterChangeCellAndNotRow
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents TimerColonnaDescrizione As System.Windows.Forms.Timer
    Friend WithEvents TimerColonnaQta As System.Windows.Forms.Timer
    Friend WithEvents IvaInclusa As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents InfoArticoloNonDisponibile As Label
    Friend WithEvents InfoRighe As Label
    Friend WithEvents ApriMagazzino As Button
    Friend WithEvents GroupBoxMagazzino As GroupBox
    Friend WithEvents LabelMagazzino As Label
    Friend WithEvents Magazzino As ComboBox
    Friend WithEvents CodiceMagazzino As ComboBox
    Friend WithEvents GroupBox28 As GroupBox
    Friend WithEvents TimerArticoloNonDisponibile As Timer
    Friend WithEvents GroupBoxArticoli As GroupBox
    Friend WithEvents NascondiPrezzoDiAcquisto As CheckBox
    Friend WithEvents CercaInQualunqueParte As RadioButton
    Friend WithEvents CercaIniziali As RadioButton
    Friend WithEvents GroupBoxColori As GroupBox
    Friend WithEvents ColoreSoldi As Panel
    Friend WithEvents ColoreSelezioneSezione As Panel
    Friend WithEvents ColorePIvaErrata As Panel
    Friend WithEvents ColoreRossoRitenuta As Panel
    Friend WithEvents ColorePagatoParzialmente As Panel
    Friend WithEvents ColoreInfo As Panel
    Friend WithEvents ColoreIva As Panel
    Friend WithEvents CodiceArticolo As TextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents DescrizioneRic As TextBox
    Friend WithEvents CodiceRic As TextBox
    Friend WithEvents Combo5 As ComboBox
    Friend WithEvents Combo4 As ComboBox
    Friend WithEvents GrigliaArticoli As DataGridView
    Friend WithEvents GroupBoxCampiRinominabili As GroupBox
    Friend WithEvents LabelCampo4 As Label
    Friend WithEvents LabelCampo3 As Label
    Friend WithEvents LabelCampo2 As Label
    Friend WithEvents LabelCampo1 As Label
    Friend WithEvents Campo4 As ComboBox
    Friend WithEvents Campo3 As ComboBox
    Friend WithEvents Campo2 As ComboBox
End Class
