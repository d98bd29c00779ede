Partial Class F_PrimaNota
    Inherits System.Windows.Forms.Form

    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaConti As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Descrizione As System.Windows.Forms.TextBox
    Friend WithEvents Data As System.Windows.Forms.TextBox
    Friend WithEvents Conto As System.Windows.Forms.ComboBox
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents Uscite As System.Windows.Forms.TextBox
    Friend WithEvents Entrate As System.Windows.Forms.TextBox
    Friend WithEvents Inserisci As System.Windows.Forms.Button
    Friend WithEvents Indice As System.Windows.Forms.TextBox
    Friend WithEvents InserisciConto As System.Windows.Forms.Button
    Friend WithEvents NomeConto As System.Windows.Forms.TextBox
    Friend WithEvents IndiceConto As System.Windows.Forms.TextBox
    Friend WithEvents ResetCampi As System.Windows.Forms.Button
    Friend WithEvents ResetCampiConto As System.Windows.Forms.Button
    Friend WithEvents Mese As System.Windows.Forms.ComboBox
    Friend WithEvents Dal As System.Windows.Forms.TextBox
    Friend WithEvents Anno As System.Windows.Forms.ComboBox
    Friend WithEvents MeseCorrente As System.Windows.Forms.Button
    Friend WithEvents Al As System.Windows.Forms.TextBox
    Friend WithEvents ResetDalAl As System.Windows.Forms.Button
    Friend WithEvents ContoRic As System.Windows.Forms.ComboBox
    Friend WithEvents DescrizioneRic As System.Windows.Forms.TextBox
    Friend WithEvents SoggettoRic As System.Windows.Forms.TextBox
    Friend WithEvents LabelNumeroConti As System.Windows.Forms.Label
    Friend WithEvents TotaleUscite As System.Windows.Forms.TextBox
    Friend WithEvents TotaleEntrate As System.Windows.Forms.TextBox
    Friend WithEvents SaldoInizialeConto As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Saldo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents TotaleUsciteVisualizzate As System.Windows.Forms.TextBox
    Friend WithEvents TotaleSaldoVisualizzati As System.Windows.Forms.TextBox
    Friend WithEvents TotaleEntrateVisualizzate As System.Windows.Forms.TextBox
    Friend WithEvents DisabilitaCreazioneAutomaticaMovimenti As System.Windows.Forms.CheckBox
    Friend WithEvents DataSaldoConto As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DataInizioPrimaNota As System.Windows.Forms.TextBox
    Friend WithEvents ImmagineAutomatico As System.Windows.Forms.PictureBox

End Class
