Partial Class F_Documenti
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabControlVarie As System.Windows.Forms.TabControl
    Friend WithEvents TabPageVarie As System.Windows.Forms.TabPage
    Friend WithEvents TabPageBanca As System.Windows.Forms.TabPage
    Friend WithEvents TabPageBancaCliente As System.Windows.Forms.TabPage
    Friend WithEvents CancellaDatiBanca As System.Windows.Forms.Button
    Friend WithEvents LabelCodiceBanca As System.Windows.Forms.Label
    Friend WithEvents LabelBicBanca As System.Windows.Forms.Label
    Friend WithEvents LabelIbanBanca As System.Windows.Forms.Label
    Friend WithEvents LabelAgenziaBanca As System.Windows.Forms.Label
    Friend WithEvents LabelBancaBanca As System.Windows.Forms.Label
    Friend WithEvents CancellaDatiBancaCliente As System.Windows.Forms.Button
    Friend WithEvents LabelNoteBancaCliente As System.Windows.Forms.Label
    Friend WithEvents LabelBicBancaCliente As System.Windows.Forms.Label
    Friend WithEvents LabelIbanBancaCliente As System.Windows.Forms.Label
    Friend WithEvents LabelAgenziaBancaCliente As System.Windows.Forms.Label
    Friend WithEvents LabelDescrizioneBancaCliente As System.Windows.Forms.Label
    Friend WithEvents ScadenzeAutomatiche As System.Windows.Forms.RadioButton
    Friend WithEvents CreaScadenzeAutomaticamente As System.Windows.Forms.Button
    Friend WithEvents ScadenzeManuali As System.Windows.Forms.RadioButton
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents GrigliaScadenze As System.Windows.Forms.DataGridView
    Friend WithEvents PulisciCampiRiferimento As System.Windows.Forms.Button
    Friend WithEvents TrasformaDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChiudiGeneraDocumento As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxMagazzino As System.Windows.Forms.GroupBox
    Friend WithEvents Magazzino As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelListinoInUso As System.Windows.Forms.LinkLabel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboPrezziIvaInclusa As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCampo4 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo3 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo2 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo1 As System.Windows.Forms.Label
    Friend WithEvents Campo4 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo3 As System.Windows.Forms.ComboBox

End Class
