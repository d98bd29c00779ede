Partial Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents IndiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents ResetCampiAnagrafica As System.Windows.Forms.Button
    Friend WithEvents RagioneSociale As System.Windows.Forms.ComboBox
    Friend WithEvents AggiungiCliente As System.Windows.Forms.Button
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents GrigliaClienti As System.Windows.Forms.DataGridView
    Friend WithEvents InserisciClientiConFatturazioneAutomaticaAttiva As System.Windows.Forms.Button
    Friend WithEvents GroupBoxInterventoRiparazioneEffettuata As System.Windows.Forms.GroupBox
    Friend WithEvents RigheCreazioneMultiplaDocumenti As BelneNix.DataGridViewEnterChangeCellAndNotRow
    Friend WithEvents LabelInterventoRiparazioneEffettuata As System.Windows.Forms.Label
    Friend WithEvents ComboPrezziIvaInclusa As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxArticoli As System.Windows.Forms.GroupBox
    Friend WithEvents NascondiPrezzoDiAcquisto As System.Windows.Forms.CheckBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents CercaInQualunqueParte As System.Windows.Forms.RadioButton
    Friend WithEvents CercaIniziali As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxColori As System.Windows.Forms.GroupBox
    Friend WithEvents ColoreSoldi As System.Windows.Forms.Panel
    Friend WithEvents ColoreSelezioneSezione As System.Windows.Forms.Panel
    Friend WithEvents ColorePIvaErrata As System.Windows.Forms.Panel
    Friend WithEvents ColoreRossoRitenuta As System.Windows.Forms.Panel
    Friend WithEvents ColorePagatoParzialmente As System.Windows.Forms.Panel
    Friend WithEvents ColoreInfo As System.Windows.Forms.Panel
    Friend WithEvents ColoreIva As System.Windows.Forms.Panel
    Friend WithEvents CodiceArticolo As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents DescrizioneRic As System.Windows.Forms.TextBox
    Friend WithEvents CodiceRic As System.Windows.Forms.TextBox
    Friend WithEvents Combo5 As System.Windows.Forms.ComboBox
    Friend WithEvents Combo4 As System.Windows.Forms.ComboBox
    Friend WithEvents GrigliaArticoli As System.Windows.Forms.DataGridView
    Friend WithEvents LabelCampo4 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo3 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo2 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo1 As System.Windows.Forms.Label
End Class
