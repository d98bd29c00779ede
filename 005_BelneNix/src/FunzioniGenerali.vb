' Provides shared helpers that check the Windows regional settings, open and commit transactions
' on the shared database connection, and turn date text into the literal forms MySQL accepts. The
' date helpers parse with the current culture, so their results depend on the settings that the
' check verifies. Callers bracket database writes between Semaforo("Rosso") and a later call with
' any other value.
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports ZXing
Imports ZXing.Common
Imports ZXing.QrCode
Imports System.Windows.Forms.DataVisualization.Charting
Imports Ionic.Zip
Imports System.Globalization


Partial Module FunzioniGenerali

    Private Declare Auto Function GetPrivateProfileString Lib "kernel32.dll" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Auto Function WritePrivateProfileString Lib "kernel32.dll" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    Private shObj As Object = CreateObject("Shell.Application")

    ''' <summary>
    ''' Compares each number and date format of the current culture against the expected value and
    ''' shows one warning if any differs, then opens the help page on Windows settings.
    ''' </summary>
    Public Sub ControlloConfigurazioniWindowsErrate()
        ' Errors during the checks are suppressed, so a failure here never stops the caller.
        On Error Resume Next

        Dim ErrateConfigurazioni As Boolean = False

        ' Format uses the current culture, so this only matches when grouping is a dot and
        ' decimals a comma.
        If Format(1111.11, "0,000.00") <> "1.111,11" Then
            ErrateConfigurazioni = True
        End If

        If Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator <> "," Then
            ErrateConfigurazioni = True
        End If

        If Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalDigits <> "2" Then
            ErrateConfigurazioni = True
        End If

        If Globalization.CultureInfo.CurrentCulture.NumberFormat.CurrencyGroupSeparator <> "." Then
            ErrateConfigurazioni = True
        End If

        If Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalDigits <> "2" Then
            ErrateConfigurazioni = True
        End If

        If Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator <> "," Then
            ErrateConfigurazioni = True
        End If

        If Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator <> "." Then
            ErrateConfigurazioni = True
        End If

        If Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern <> "dd/MM/yyyy" Then
            ErrateConfigurazioni = True
        End If

        If Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern <> "HH:mm:ss" Then
            ErrateConfigurazioni = True
        End If

        If Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern <> "HH:mm" Then
            ErrateConfigurazioni = True
        End If

        If ErrateConfigurazioni = True Then
            MsgBox("Attenzione, impostazioni di Windows errate!" & vbCrLf & "Al fine di evitare malfunzionamenti in BelneNix è necessario controllare le impostazioni della lingua, data ed ora nel pannello di controllo di Windows.", MsgBoxStyle.Exclamation)
            ' A non-empty browser path is used to open the page; otherwise the system's default
            ' handler opens it.
            If ChromeInstallato() <> "" Then
                Process.Start(ChromeInstallato(), "https://www.software-gestionale.example/manuale/v9/scr/Manutenzione1.htm")
            Else
                Process.Start("https://www.software-gestionale.example/manuale/v9/scr/Manutenzione1.htm")
            End If
        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' "Rosso" starts a transaction on ConnessioneDB; every other value, including a misspelling,
    ''' commits. The connection must already be open.
    ''' </summary>
    Public Sub Semaforo(ByVal Stato As String)
        Dim ComandoSemaforo As New MySqlCommand

        If Stato = "Rosso" Then
            ComandoSemaforo.CommandText = "START TRANSACTION "
        Else
            ComandoSemaforo.CommandText = "COMMIT"
        End If

        ComandoSemaforo.Connection = ConnessioneDB

        ComandoSemaforo.ExecuteNonQuery()
        ComandoSemaforo.Dispose()
    End Sub

    ''' <summary>
    ''' DateValue parses with the current culture and drops any time part, so day-first text comes
    ''' out as year-month-day.
    ''' </summary>
    Public Function ConvertiInDataPerDBMySQL(ByVal DataDaConvertire As String) As String
        Return Format(DateValue(DataDaConvertire), "yyyy-MM-dd")
    End Function

    ''' <summary>
    ''' Keeps the time on a 24-hour clock; text that cannot be parsed throws.
    ''' </summary>
    Public Function ConvertiInDataEdOraPerDBMySQL(ByVal DataEdOraDaConvertire As String) As String
        Return Format(Convert.ToDateTime(DataEdOraDaConvertire), "yyyy-MM-dd HH:mm:ss")
    End Function

    Public Function IsDateCris(ByVal DataTMP As String) As Boolean
        If IsDate(DataTMP) = True Then
            ' The year must be strictly after 1900, so dates in 1900 or earlier are rejected.
            If DateValue(DataTMP).Year > 1900 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

End Module
