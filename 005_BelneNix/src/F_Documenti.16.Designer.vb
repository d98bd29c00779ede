Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents BicBancaCliente As System.Windows.Forms.TextBox
    Friend WithEvents NoteBancaCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Doc As System.Windows.Forms.ComboBox
    Friend WithEvents DocTrasforma As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxInfoAnagrafica As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCodiceIvaAssociatoAnagrafica As System.Windows.Forms.Label
    Friend WithEvents InformazioniRiferimento As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBoxAgente As System.Windows.Forms.GroupBox
    Friend WithEvents CodiceAgente As System.Windows.Forms.ComboBox
    Friend WithEvents Agente As System.Windows.Forms.ComboBox
    Friend WithEvents PercentualeProvvigioneAgente As System.Windows.Forms.TextBox
    Friend WithEvents BloccaData As System.Windows.Forms.CheckBox
    Friend WithEvents LabelAnnoNumerazione As System.Windows.Forms.Label
    Friend WithEvents CercaInQualunqueParte As System.Windows.Forms.RadioButton
    Friend WithEvents CercaIniziali As System.Windows.Forms.RadioButton
    Friend WithEvents VisualizzaSeriali As System.Windows.Forms.CheckBox
    Friend WithEvents IndiceDestinazione As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxVuotoPagamenti As System.Windows.Forms.GroupBox
    Friend WithEvents LabelSelezionaPagamento As System.Windows.Forms.Label
    Friend WithEvents TimerTooltipNumerazione As System.Windows.Forms.Timer
    Friend WithEvents PagamentoAcconto As System.Windows.Forms.ComboBox
    Friend WithEvents CodicePagamentoAcconto As System.Windows.Forms.TextBox
    Friend WithEvents TabPageRiferimenti As System.Windows.Forms.TabPage
    Friend WithEvents PanelInserimentoManualeScadenze As System.Windows.Forms.GroupBox
    Friend WithEvents DataScadenza As System.Windows.Forms.TextBox
    Friend WithEvents InserisciScadenza As System.Windows.Forms.Button
    Friend WithEvents ImportoScadenza As System.Windows.Forms.TextBox
    Friend WithEvents AnnullaSelezioneScadenza As System.Windows.Forms.Button
    Friend WithEvents CancellaScadenzeVisualizzate As System.Windows.Forms.Button
    Friend WithEvents GroupBoxBancaPropria As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxBancaCliente As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaRiferimenti As System.Windows.Forms.DataGridView
    Friend WithEvents InserisciRiferimento As System.Windows.Forms.Button
    Friend WithEvents NumeroDocumentoRiferimento As System.Windows.Forms.TextBox
    Friend WithEvents DataDocumentoRiferimento As System.Windows.Forms.TextBox
    Friend WithEvents RiferimentoDocumento As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents StampaTuttiRiferimenti As System.Windows.Forms.RadioButton
End Class
