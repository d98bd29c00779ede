' Starts a program of the install folder (bin/) as BelneNix starts it, with its own HOME,
' so that %APPDATA% (~/.config under Mono) is a folder the test prepares.
Imports System.Diagnostics

Public Module Programmi

    Public ReadOnly CartellaInstallazione As String = AppDomain.CurrentDomain.BaseDirectory

    Public Function NuovaHome() As String
        Dim home As String = Path.Combine(Path.GetTempPath(), "test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(home, ".config"))
        Return home
    End Function

    Public Function AppData(ByVal home As String, ByVal ParamArray parti() As String) As String
        Dim percorso As String = Path.Combine(home, ".config")
        For Each parte In parti
            percorso = Path.Combine(percorso, parte)
        Next
        Return percorso
    End Function

    ''' <summary>Runs bin/exe with the arguments under mono and waits for its end; returns the exit code.</summary>
    Public Function Avvia(ByVal exe As String, ByVal argomenti As String, ByVal home As String, Optional ByVal secondi As Integer = 120) As Integer
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(CartellaInstallazione, exe) & """ " & argomenti)
        psi.UseShellExecute = False
        psi.WorkingDirectory = CartellaInstallazione
        psi.EnvironmentVariables("HOME") = home
        psi.EnvironmentVariables.Remove("XDG_CONFIG_HOME")
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p As Process = Process.Start(psi)
            If Not p.WaitForExit(secondi * 1000) Then
                p.Kill()
                Throw New TimeoutException(exe & " non è terminato entro " & secondi & " s")
            End If
            Return p.ExitCode
        End Using
    End Function

End Module
