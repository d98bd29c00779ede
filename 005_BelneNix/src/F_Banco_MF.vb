' Partial class part that declares plain string settings named for an Epson printer (address,
' port, operator, serial, five VAT departments, four payment types with descriptions, closing
' message) and a constructor that builds the form's controls.
Partial Public Class F_Banco_MF
    Dim Parametro_IPEpson, Parametro_PortaEpson, Parametro_OperatoreEpson, Parametro_SerialeEpson, Parametro_IvaReparto1Epson As String
    Dim Parametro_IvaReparto2Epson, Parametro_IvaReparto3Epson, Parametro_IvaReparto4Epson, Parametro_IvaReparto5Epson As String
    Dim Parametro_TipoPagamento1Epson, Parametro_DescrizionePagamento1Epson, Parametro_TipoPagamento2Epson, Parametro_DescrizionePagamento2Epson As String
    Dim Parametro_TipoPagamento3Epson, Parametro_DescrizionePagamento3Epson, Parametro_TipoPagamento4Epson, Parametro_DescrizionePagamento4Epson As String
    Dim Parametro_MessaggioFineScontrinoEpson As String

    ''' <summary>
    ''' The attribute makes the debugger step over this constructor; InitializeComponent creates the
    ''' designer controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
