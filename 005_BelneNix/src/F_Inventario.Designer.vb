<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Inventario
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Annotazioni As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Indice As System.Windows.Forms.TextBox
    Friend WithEvents NumeroInventario As System.Windows.Forms.TextBox
    Friend WithEvents DataInventario As System.Windows.Forms.TextBox
    Friend WithEvents DataRiferimentoInventario As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents IndiceSelezione As System.Windows.Forms.TextBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelNumeroArticoli As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents InserimentoVeloceQta As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Valore As System.Windows.Forms.TextBox
    Friend WithEvents CalcolaValoreInventario As System.Windows.Forms.Button
    Friend WithEvents InserimentoVelocePrezzo As System.Windows.Forms.Button
    Friend WithEvents ImpostaQtaAZero As System.Windows.Forms.Button
    Friend WithEvents GroupBoxTipoCalcolo As System.Windows.Forms.GroupBox
    Friend WithEvents PrezzoMedio As System.Windows.Forms.RadioButton
    Friend WithEvents PrezzoDaListino As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxMagazzino As System.Windows.Forms.GroupBox
    Friend WithEvents CodiceMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents Magazzino As System.Windows.Forms.ComboBox
    Friend WithEvents LabelMagazzino As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuovoInventario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents RiallineaMagazzino As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RiallineaPrezzi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Indietro As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Avanti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelAnnotazioni As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCodiceAggiuntivo As System.Windows.Forms.Label
    Friend WithEvents LabelDescrizione As System.Windows.Forms.Label
    Friend WithEvents LabelCodice As System.Windows.Forms.Label
    Friend WithEvents CodiceAggiuntivo As System.Windows.Forms.TextBox
    Friend WithEvents CercaIniziali As System.Windows.Forms.RadioButton
    Friend WithEvents Descrizione As System.Windows.Forms.TextBox
    Friend WithEvents Codice As System.Windows.Forms.TextBox
    Friend WithEvents CercaEsatta As System.Windows.Forms.RadioButton
    Friend WithEvents CercaInQualunqueParte As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TipoInventario As System.Windows.Forms.TextBox
    Friend WithEvents CodiceInventario As System.Windows.Forms.TextBox
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ValoreArticoliMaggioriDiZero As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxCampiRinominabili As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCampo4 As System.Windows.Forms.Label
    Friend WithEvents Campo4 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCampo3 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo2 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo1 As System.Windows.Forms.Label
    Friend WithEvents Campo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaGiacenzeDaExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArticoliAPP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GrigliaGiacenzeDaImportare As DataGridView
    Friend WithEvents InExcelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InTXTToolStripMenuItem As ToolStripMenuItem
End Class
