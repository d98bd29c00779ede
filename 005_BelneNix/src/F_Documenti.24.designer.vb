Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents UtentePrivato As System.Windows.Forms.RadioButton
    Friend WithEvents PubblicaAmministrazione As System.Windows.Forms.RadioButton
    Friend WithEvents AziendaPrivata As System.Windows.Forms.RadioButton
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Nome As System.Windows.Forms.TextBox
    Friend WithEvents Cognome As System.Windows.Forms.TextBox
    Friend WithEvents LabelNome As System.Windows.Forms.Label
    Friend WithEvents LabelCognome As System.Windows.Forms.Label
    Friend WithEvents CaricaAnagraficaGiaPresente As System.Windows.Forms.PictureBox
    Friend WithEvents ImportaRigheDaExcelXMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiornaAnagraficaWebService As System.Windows.Forms.Button
    Friend WithEvents TimerAggiornamentoAnagraficaTramiteWebService As System.Windows.Forms.Timer
    Friend WithEvents ScontaRigheDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBoxIntestatarioFatturaSemplificata As System.Windows.Forms.GroupBox
    Friend WithEvents CodiceClienteFatturaSemplificata As System.Windows.Forms.TextBox
    Friend WithEvents RagioneSocialeClienteFatturaSemplificata As System.Windows.Forms.TextBox
    Friend WithEvents CodiceFiscaleFatturaSemplificata As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TipoDocumentoFatturaElettronicaTrasforma As System.Windows.Forms.TextBox
    Friend WithEvents TipoFatturaElettronicaSemplificataTrasforma As System.Windows.Forms.CheckBox
    Friend WithEvents TipoFatturaElettronicaSemplificata As System.Windows.Forms.CheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents PECFatturaSemplificata As System.Windows.Forms.TextBox
    Friend WithEvents CodiceUfficioFatturaSemplificata As System.Windows.Forms.TextBox
    Friend WithEvents PartitaIvaFatturaSemplificata As System.Windows.Forms.TextBox
    Friend WithEvents PredefinitoCodiceFiscale As System.Windows.Forms.RadioButton
    Friend WithEvents PredefinitoPartitaIva As System.Windows.Forms.RadioButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents SiglaNazioneFatturaSemplificata As System.Windows.Forms.TextBox
    Friend WithEvents CaricaDatiUltimoDocumento As System.Windows.Forms.Button
    Friend WithEvents InformazioniScontoNettoDaPagare As System.Windows.Forms.PictureBox
    Friend WithEvents LabelNettoDaPagare As System.Windows.Forms.Label
    Friend WithEvents PercentualeScontoNettoDaPagare As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents AbilitaScontoNettoDaPagare As System.Windows.Forms.CheckBox
    Friend WithEvents Etichette As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaEtichettaIntestatario As System.Windows.Forms.ToolStripMenuItem
End Class
