<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_Banco_MF
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents PageStampaScontrino As System.Windows.Forms.TabPage
    Friend WithEvents PageConfigurazioni As System.Windows.Forms.TabPage
    Friend WithEvents Chiudi As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SlowControl As System.Windows.Forms.ComboBox
    Friend WithEvents StopBit As System.Windows.Forms.ComboBox
    Friend WithEvents DataBit As System.Windows.Forms.ComboBox
    Friend WithEvents Parita As System.Windows.Forms.ComboBox
    Friend WithEvents BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Porta As System.Windows.Forms.ComboBox
    Friend WithEvents AperturaAutomaticaCassetto As System.Windows.Forms.CheckBox
    Friend WithEvents RepartoPLU7 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU6 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU5 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU4 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU3 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU2 As System.Windows.Forms.TextBox
    Friend WithEvents RepartoPLU1 As System.Windows.Forms.TextBox
    Friend WithEvents CodiceIva1 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva7 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva6 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva5 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva4 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva3 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva2 As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceIva8 As System.Windows.Forms.ComboBox
    Friend WithEvents RepartoPLU8 As System.Windows.Forms.TextBox
    Friend WithEvents CodiceIva10 As System.Windows.Forms.ComboBox
    Friend WithEvents RepartoPLU10 As System.Windows.Forms.TextBox
    Friend WithEvents CodiceIva9 As System.Windows.Forms.ComboBox
    Friend WithEvents RepartoPLU9 As System.Windows.Forms.TextBox
    Friend WithEvents Totalizzatore As System.Windows.Forms.ComboBox
    Friend WithEvents SeparatoreDecimaliQuantita As System.Windows.Forms.ComboBox
    Friend WithEvents SeparatoreDecimaliPrezzo As System.Windows.Forms.ComboBox
    Friend WithEvents ReimpostaConfigurazioniDiDefault As System.Windows.Forms.Button
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents StampaScontrino As System.Windows.Forms.Button
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents NonInserireRiferimentoDocumento As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxMessaggioDiCortesia As System.Windows.Forms.GroupBox
    Friend WithEvents Riga1MessaggioCortesia As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Riga2MessaggioCortesia As System.Windows.Forms.TextBox
    Friend WithEvents ProponiImportoRicevuto As System.Windows.Forms.CheckBox
    Friend WithEvents AbilitaTastoChiusure As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents IP As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PortaTCPIP As System.Windows.Forms.ComboBox
    Friend WithEvents MetodoDiComunicazione As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Salva As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SerialeEpson As System.Windows.Forms.TextBox
    Friend WithEvents PortaEpson As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents IPEpson As System.Windows.Forms.TextBox
    Friend WithEvents IvaReparto4Epson As System.Windows.Forms.ComboBox
    Friend WithEvents IvaReparto3Epson As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents IvaReparto2Epson As System.Windows.Forms.ComboBox
    Friend WithEvents IvaReparto1Epson As System.Windows.Forms.ComboBox
    Friend WithEvents OperatoreEpson As System.Windows.Forms.ComboBox
    Friend WithEvents DescrizionePagamento4Epson As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TipoPagamento4Epson As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents DescrizionePagamento3Epson As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TipoPagamento3Epson As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents DescrizionePagamento2Epson As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TipoPagamento2Epson As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents DescrizionePagamento1Epson As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TipoPagamento1Epson As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents IvaReparto5Epson As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents MessaggioFineScontrinoEpson As System.Windows.Forms.TextBox

End Class
