Partial Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    Friend WithEvents SchedaInterventoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchedaRiparazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StoricoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammazioneInterventiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OrdiniNSOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RicevutiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AttivaServizioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrigliaOrdiniNSOTemp As System.Windows.Forms.DataGridView
    Friend WithEvents NotificheNSO As System.Windows.Forms.ListBox
    Friend WithEvents NotificheFEAutomatiche As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualeFatturazioneElettronicaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatisticheTelririoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDescrizione As System.Windows.Forms.Label
    Friend WithEvents LabelCodice As System.Windows.Forms.Label
    Friend WithEvents CercaIniziali As System.Windows.Forms.RadioButton
    Friend WithEvents Descrizione As System.Windows.Forms.TextBox
    Friend WithEvents Codice As System.Windows.Forms.TextBox
    Friend WithEvents CercaEsatta As System.Windows.Forms.RadioButton
    Friend WithEvents CercaInQualunqueParte As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxCampiRinominabili As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCampo4 As System.Windows.Forms.Label
    Friend WithEvents Campo4 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCampo3 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo2 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo1 As System.Windows.Forms.Label
    Friend WithEvents Campo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents CreazioneMultiplaDocumenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvioMultiploFattureXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DuplicazioneDocumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LucidatriceLPL80108ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
