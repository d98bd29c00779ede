Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents NumeroIscrizioneAlboVettore As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents PartitaIvaVettore As System.Windows.Forms.TextBox
    Friend WithEvents ProvinciaVettore As System.Windows.Forms.TextBox
    Friend WithEvents ComuneVettore As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents CapVettore As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents IndirizzoVettore As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents RagioneSocialeVettore As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceVettore As System.Windows.Forms.TextBox
    Friend WithEvents IndiceVettore As System.Windows.Forms.ComboBox
    Friend WithEvents DescrizioneAutomezzo As System.Windows.Forms.TextBox
    Friend WithEvents ResetCampiVettore As System.Windows.Forms.Button
    Friend WithEvents ResetCampiAutomezzo As System.Windows.Forms.Button
    Friend WithEvents ApriSchedaAnagrafica As System.Windows.Forms.Button
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TotaleRitenuta As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents PercentualeRitenuta As System.Windows.Forms.TextBox
    Friend WithEvents GrigliaIvaDocumento As System.Windows.Forms.DataGridView
    Friend WithEvents AbilitaRitenuta As System.Windows.Forms.CheckBox
    Friend WithEvents ImportoSpese As System.Windows.Forms.TextBox
    Friend WithEvents DescrizioneSpese As System.Windows.Forms.ComboBox
    Friend WithEvents ImportoAcconto As System.Windows.Forms.TextBox
    Friend WithEvents DescrizioneAcconto As System.Windows.Forms.ComboBox
    Friend WithEvents ImportoBollo As System.Windows.Forms.TextBox
    Friend WithEvents DescrizioneBollo As System.Windows.Forms.ComboBox
    Friend WithEvents ImportoSottraiAggiungi As System.Windows.Forms.TextBox
    Friend WithEvents DescrizioneSottraiAggiungi As System.Windows.Forms.ComboBox
End Class
