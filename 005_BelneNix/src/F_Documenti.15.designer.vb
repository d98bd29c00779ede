Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents IvaBollo As System.Windows.Forms.ComboBox
    Friend WithEvents NascondiScadenzeInStampa As System.Windows.Forms.CheckBox
    Friend WithEvents TotaleImponibileRitenuta As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents UMPeso As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Porto As System.Windows.Forms.ComboBox
    Friend WithEvents ComuniTrovati2 As System.Windows.Forms.ListBox
    Friend WithEvents ComuneTrovato2 As System.Windows.Forms.TextBox
    Friend WithEvents ProvinciaTrovata2 As System.Windows.Forms.TextBox
    Friend WithEvents CapTrovato2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CopiaInDestinazione As System.Windows.Forms.Button
    Friend WithEvents StatoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxTipoPagamentoScadenzeAutomatiche As System.Windows.Forms.GroupBox
    Friend WithEvents TimerCodiceIva As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxColori As System.Windows.Forms.GroupBox
    Friend WithEvents ColoreIva As System.Windows.Forms.Panel
    Friend WithEvents ColoreInfo As System.Windows.Forms.Panel
    Friend WithEvents ColorePagatoParzialmente As System.Windows.Forms.Panel
    Friend WithEvents ColoreRossoRitenuta As System.Windows.Forms.Panel
    Friend WithEvents PulisciCampiSpese As System.Windows.Forms.PictureBox
    Friend WithEvents PulisciCampiAcconto As System.Windows.Forms.PictureBox
    Friend WithEvents PulisciCampiBollo As System.Windows.Forms.PictureBox
    Friend WithEvents TimerColonnaQta As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxRitenuta As System.Windows.Forms.GroupBox
    Friend WithEvents Viewer1 As DataDynamics.ActiveReports.Viewer.Viewer
    Friend WithEvents PdfExport1 As DataDynamics.ActiveReports.Export.Pdf.PdfExport
    Friend WithEvents ColorePIvaErrata As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxTrasformaIn As System.Windows.Forms.GroupBox
    Friend WithEvents ImpostaComeFatturato As System.Windows.Forms.CheckBox
    Friend WithEvents GruppoNumerazioneTrasforma As System.Windows.Forms.TextBox
    Friend WithEvents Trasforma As System.Windows.Forms.Button
    Friend WithEvents SerieDocumentoTrasforma As System.Windows.Forms.TextBox
    Friend WithEvents NumeroDocumentoTrasforma As System.Windows.Forms.TextBox
    Friend WithEvents DataDocumentoTrasforma As System.Windows.Forms.TextBox
    Friend WithEvents CodiceDocumentoTrasforma As System.Windows.Forms.ComboBox
    Friend WithEvents TipoDocumentoTrasforma As System.Windows.Forms.TextBox
    Friend WithEvents AggiornaPrezziArticoli As System.Windows.Forms.CheckBox
    Friend WithEvents TimerAvvio As System.Windows.Forms.Timer
    Friend WithEvents UtilizzaScadenzeManuali As System.Windows.Forms.CheckBox
    Friend WithEvents IncollaAnagrafica As System.Windows.Forms.Button
    Friend WithEvents AnnullaIncolla As System.Windows.Forms.PictureBox
    Friend WithEvents NascondiPrezzoDiAcquisto As System.Windows.Forms.CheckBox
    Friend WithEvents DescrizioneBancaCliente As System.Windows.Forms.TextBox
    Friend WithEvents AgenziaBancaCliente As System.Windows.Forms.TextBox
    Friend WithEvents IbanBancaCliente As System.Windows.Forms.TextBox

End Class
