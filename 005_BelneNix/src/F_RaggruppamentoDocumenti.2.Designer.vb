Partial Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents RagioneSociale As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceFiscale As System.Windows.Forms.TextBox
    Friend WithEvents PartitaIva As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaDocumenti As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaDocumentiDaRaggruppare As System.Windows.Forms.DataGridView
    Friend WithEvents CodiceDocumentoArrivo As System.Windows.Forms.ComboBox
    Friend WithEvents TipoDocumentoArrivo As System.Windows.Forms.TextBox
    Friend WithEvents SerieDocumentoArrivo As System.Windows.Forms.TextBox
    Friend WithEvents IndiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents NumeroDocumentoArrivo As System.Windows.Forms.TextBox
    Friend WithEvents DataDocumentoArrivo As System.Windows.Forms.TextBox
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents CancellazioneMultipla As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents SoloTotaleDocumento As System.Windows.Forms.CheckBox
    Friend WithEvents SoloRigheConPrezzo As System.Windows.Forms.CheckBox
    Friend WithEvents RiportaDestinazioneMerce As System.Windows.Forms.CheckBox
    Friend WithEvents OmettiRiferimenti As System.Windows.Forms.CheckBox
    Friend WithEvents Raggruppa As System.Windows.Forms.Button
    Friend WithEvents GruppoNumerazioneArrivo As System.Windows.Forms.TextBox
    Friend WithEvents Provincia As System.Windows.Forms.TextBox
    Friend WithEvents Comune As System.Windows.Forms.TextBox
    Friend WithEvents Cap As System.Windows.Forms.TextBox
    Friend WithEvents Indirizzo As System.Windows.Forms.TextBox
    Friend WithEvents Stato As System.Windows.Forms.TextBox
    Friend WithEvents ResetCampiAnagrafica As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ImpostaFatturato As System.Windows.Forms.CheckBox
    Friend WithEvents ColoreInfo As System.Windows.Forms.Panel
    Friend WithEvents DocArrivo As System.Windows.Forms.ComboBox
    Friend WithEvents NonInserireRigaVuota As System.Windows.Forms.CheckBox
    Friend WithEvents CambiaOrdinamento As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents DescrizioneCommessa As System.Windows.Forms.ComboBox
End Class
