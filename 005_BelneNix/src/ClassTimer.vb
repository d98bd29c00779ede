''' <summary>
''' Shows a balloon tooltip with a title and message at a point on a caller's form, about one second
''' after construction. The constructor stores the arguments and starts a timer. Its first tick
''' raises TimesUp, stops the timer so it fires once, then shows the tooltip for Durata
''' milliseconds.
''' </summary>
Public Class ClassTimer

    Private WithEvents g_TimerTooltip As New Timer

    Dim TitoloTMP As String
    Dim MessaggioTMP As String
    Dim FormChiamanteTMP As Form
    Dim xTMP As Long
    Dim yTMP As Long
    Dim DurataTMP As String

    Public ToolTipXXX As New System.Windows.Forms.ToolTip
    Public Sub New(ByVal Titolo As String, ByVal Messaggio As String, ByVal FormChiamante As Form, ByVal x As Long, ByVal y As Long, ByVal Durata As Integer)
        TitoloTMP = Titolo
        MessaggioTMP = Messaggio
        FormChiamanteTMP = FormChiamante
        xTMP = x
        yTMP = y
        DurataTMP = Durata

        With ToolTipXXX
            .IsBalloon = True
            .ToolTipTitle = TitoloTMP
            .AutoPopDelay = Durata
        End With
        With g_TimerTooltip
            ' One second, in milliseconds, before the single tick.
            .Interval = 1000
            .Enabled = True
            .Start()
        End With

    End Sub

    Public Event TimesUp()
    Private Sub g_TimerTooltip_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles g_TimerTooltip.Tick
        RaiseEvent TimesUp()
        g_TimerTooltip.Stop()
        g_TimerTooltip.Enabled = False
        ' Any error thrown while showing the tooltip is ignored.
        On Error Resume Next
        ToolTipXXX.Show(MessaggioTMP, FormChiamanteTMP, xTMP, yTMP, DurataTMP)
        On Error GoTo 0
    End Sub


End Class
