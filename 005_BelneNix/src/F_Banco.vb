' Partial designer half of the F_Banco form: it disposes the component container, declares the
' form's controls, and holds form-wide state. The controls include a serial port, a timer, serial
' and TCP/IP communication settings, and receipt buttons. The Colonna_Scontrino constants give
' column indexes into the receipt grid. The Parametro string fields hold settings as plain text.
' Ridimensiona reads the form's autoscale factors and current size, then stretches the form and
' its children to fill the working area of the monitor it sits on.
#Region "Imports"

Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.IO.Path
Imports System.Drawing.Printing
Imports System.Management
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.IO.Stream
Imports System.IO.Ports

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone and only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' The container released in Dispose when disposing is True; while it is Nothing, only the base
    ''' Dispose does work.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OrdinaAFornitore As System.Windows.Forms.CheckBox
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents CreaCreditoDebito As System.Windows.Forms.TextBox
    Friend WithEvents Azzera As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the class bind to this port's events through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Chiudi As System.Windows.Forms.Button
    Friend WithEvents Sconto2Anagrafica As System.Windows.Forms.TextBox
    Friend WithEvents Sconto1Anagrafica As System.Windows.Forms.TextBox
    Friend WithEvents ListinoAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents StringaInviataAlMisuratore As System.Windows.Forms.Label
    Friend WithEvents ApriCassetto As System.Windows.Forms.Button
    Friend WithEvents ApriMagazzino As System.Windows.Forms.Button
    Friend WithEvents LabelOggi As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ScontoTEXTAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents SelezionaClienteDaCodice As System.Windows.Forms.Button
    Friend WithEvents RimuoviCliente As System.Windows.Forms.Button
    Friend WithEvents ProgressBarImmaginiPulsanti As System.Windows.Forms.ProgressBar
    Friend WithEvents AggiornaImmagini As System.Windows.Forms.Button
    Friend WithEvents CercaAnagrafica As System.Windows.Forms.Button
    Friend WithEvents GroupBox42 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SlowControl As System.Windows.Forms.ComboBox
    Friend WithEvents StopBit As System.Windows.Forms.ComboBox
    Friend WithEvents DataBit As System.Windows.Forms.ComboBox
    Friend WithEvents Parita As System.Windows.Forms.ComboBox
    Friend WithEvents BaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Porta As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox43 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents IP As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents PortaTCPIP As System.Windows.Forms.ComboBox
    Friend WithEvents MetodoDiComunicazione As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox44 As System.Windows.Forms.GroupBox
    Friend WithEvents ConfiguraMisuratoreFiscale As System.Windows.Forms.Button
    Friend WithEvents GroupBox45 As System.Windows.Forms.GroupBox
    Friend WithEvents RistampaScontrino As System.Windows.Forms.Button
    Friend WithEvents AnnullaVecchioScontrino As System.Windows.Forms.Button

    ''' <summary>
    ''' Only Ridimensiona writes these fields, and they keep the last call's values afterwards.
    ''' </summary>
    Dim CoeffAltezza As Double
    Dim CoeffLunghezza As Double
    Dim AltezzaOriginale As Double
    Dim LunghezzaOriginale As Double
    Dim AltezzaAttuale As Double
    Dim LunghezzaAttuale As Double
    Dim RapportoAltezza As Double
    Dim RapportoLunghezza As Double

    ''' <summary>
    ''' Column indexes of RigheScontrino, as built by DimensionaGrigliaScontrino.
    ''' </summary>
    Const Colonna_Scontrino_Codice As Integer = 0
    ''' <summary>
    ''' No constant is defined for column indexes 5 and 7.
    ''' </summary>
    Const Colonna_Scontrino_Descrizione As Integer = 1
    Const Colonna_Scontrino_Quantita As Integer = 2
    Const Colonna_Scontrino_PrezzoVenduto As Integer = 3
    Const Colonna_Scontrino_PrezzoNettoVenduto As Integer = 4
    Const Colonna_Scontrino_NomeReparto As Integer = 6
    Const Colonna_Scontrino_IvaInResoContoDEposito As Integer = 8
    Const Colonna_Scontrino_TipoRiga As Integer = 9
    ''' <summary>
    ''' None of these fields is assigned here, so each starts at its type default: False, 0 or
    ''' Nothing.
    ''' </summary>
    Dim RicaricaPulsanti As Boolean
    Dim RigaArticoloGiaInserito As Int32
    Dim TastoPremuto As String
    Dim g_NomePaginaSelezionata As String
    Dim IndiceDocumentoCreato As Long
    Dim TipoComando As String
    Dim DocumentoCreato As Boolean
    Dim NumeroRigaGrigliaPulsanti As Integer


    Dim Parametro_IPEpson As String
    Dim Parametro_PortaEpson As String
    Dim Parametro_OperatoreEpson As String
    Dim Parametro_SerialeEpson As String

    ''' <summary>
    ''' There are five reparto slots, numbered 1 to 5, and each holds its value as a string.
    ''' </summary>
    Dim Parametro_IvaReparto1Epson As String
    Dim Parametro_IvaReparto2Epson As String
    Dim Parametro_IvaReparto3Epson As String
    Dim Parametro_IvaReparto4Epson As String
    Dim Parametro_IvaReparto5Epson As String

    ''' <summary>
    ''' Four type and description pairs, numbered 1 to 4, with each type stored next to its
    ''' description.
    ''' </summary>
    Dim Parametro_TipoPagamento1Epson As String
    Dim Parametro_DescrizionePagamento1Epson As String
    Dim Parametro_TipoPagamento2Epson As String
    Dim Parametro_DescrizionePagamento2Epson As String
    Dim Parametro_TipoPagamento3Epson As String
    Dim Parametro_DescrizionePagamento3Epson As String
    Dim Parametro_TipoPagamento4Epson As String
    Dim Parametro_DescrizionePagamento4Epson As String

    Dim Parametro_MessaggioFineScontrinoEpson As String

    ''' <summary>
    ''' Stretches the touch screen over the working area of the monitor. The Coeff factors are the
    ''' form's own font autoscaling, the Rapporto factors the stretch to the screen; a button drawn
    ''' 70 wide in the designer is 70 * CoeffLunghezza * RapportoLunghezza wide on screen.
    ''' </summary>
    Public Sub Ridimensiona()
        ' This is the ratio of the current autoscale dimensions to the designed ones: a design
        ' value of 96 and a current value of 120 give 1.25.
        CoeffLunghezza = Me.CurrentAutoScaleDimensions.Width / Me.AutoScaleDimensions.Width
        CoeffAltezza = Me.CurrentAutoScaleDimensions.Height / Me.AutoScaleDimensions.Height

        ' These are read from the form as it is now, so the result depends on earlier resizing. A
        ' 1024-wide form on a 1920-wide working area gives 1.875, and a second call then gives
        ' about 1.
        LunghezzaOriginale = Me.Width
        AltezzaOriginale = Me.Height
        ' FromControl picks the monitor holding the largest part of the form. WorkingArea leaves
        ' out taskbars and docked bars, so the stretched form does not cover them.
        LunghezzaAttuale = Screen.FromControl(Me).WorkingArea.Width
        AltezzaAttuale = Screen.FromControl(Me).WorkingArea.Height

        RapportoLunghezza = LunghezzaAttuale / LunghezzaOriginale
        RapportoAltezza = AltezzaAttuale / AltezzaOriginale

        ' Scale multiplies the form's size and the bounds of its child controls by these factors,
        ' so every control keeps its relative position.
        Me.Scale(New SizeF(RapportoLunghezza, RapportoAltezza))
    End Sub

End Class
