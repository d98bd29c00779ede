Partial Class F_Analisi
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Tipo As System.Windows.Forms.ComboBox
    Friend WithEvents Anno As System.Windows.Forms.ComboBox
    Friend WithEvents Grafico As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents GrigliaAnniMesi As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents IndiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents RagioneSociale As System.Windows.Forms.ComboBox
    Friend WithEvents LabelImponibileIvato As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaGrafico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipoGrafico As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColonneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LineeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents VisualizzaImportiSuGrafico As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboRiferimentoDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents TotaleGriglia As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxCampiParametriciAnagrafiche As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCampo9Anagrafiche As Label
    Friend WithEvents LabelCampo8Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents LabelCampo7Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents LabelCampo6Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents LabelCampo5Anagrafiche As Label
    Friend WithEvents LabelCampo4Anagrafiche As Label
    Friend WithEvents LabelCampo3Anagrafiche As Label
    Friend WithEvents LabelCampo2Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents LabelCampo1Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents Campo9Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo8Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo7Anagrafiche As System.Windows.Forms.ComboBox
End Class
