' FP_Epson as BelneNix uses it: the request is written in %APPDATA%\BelneNix\Temp\Scontrino.ini,
' FP_Epson.exe is started with the argument "BelneNix" and [Risposta] Esito is awaited. The printer
' is the stand-in of stubs/FiscalPrint, whose memory lives in the test's own HOME.
Imports System.Diagnostics

Public Class FPEpsonTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder, so the stub printer's receipt and closure counters
    ''' start empty in every test. Dispose deletes the folder.
    ''' </summary>
    Private ReadOnly m_Home As String = Path.Combine(Path.GetTempPath(), "fpepson-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' Shared printer settings; every request is this block followed by its Operazione and that
    ''' operation's fields.
    ''' </summary>
    Private Const Parametri As String = "[Parametri]" & vbCrLf & "Tipo=Epson" & vbCrLf & "IP=127.0.0.1" & vbCrLf &
        "Porta=80" & vbCrLf & "SerialeStampante=99MEY012345" & vbCrLf & "Operatore=1" & vbCrLf

    ' Four lines (one description, one item with its discount), a discount on the total, the lottery
    ' code and two payments: 2 x 2,50 + 12,90 - 1,20 + 3 x 4,50 - 1,00 = 29,20.
    Private Const Scontrino As String = Parametri & "Operazione=Scontrino" & vbCrLf & "ScontoSuTotale=1,00" & vbCrLf &
        "MessaggioFineScontrino=Grazie e arrivederci" & vbCrLf & "CodiceFiscale=" & vbCrLf & "CodiceLotteria=ABCD1234" & vbCrLf &
        "[Riga1]" & vbCrLf & "Tipo=Articolo" & vbCrLf & "Testo=PANE INTEGRALE" & vbCrLf & "Qta=2" & vbCrLf & "Prezzo=2,50" & vbCrLf & "Sconto=" & vbCrLf & "CodIVA=4" & vbCrLf & "Reparto=1" & vbCrLf &
        "[Riga2]" & vbCrLf & "Tipo=Articolo" & vbCrLf & "Testo=OLIO EXTRAVERGINE 1L" & vbCrLf & "Qta=1" & vbCrLf & "Prezzo=12,90" & vbCrLf & "Sconto=1,20" & vbCrLf & "CodIVA=22" & vbCrLf & "Reparto=2" & vbCrLf &
        "[Riga3]" & vbCrLf & "Tipo=Descrizione" & vbCrLf & "Testo=Offerta della settimana" & vbCrLf &
        "[Riga4]" & vbCrLf & "Tipo=Articolo" & vbCrLf & "Testo=CAFFE MACINATO" & vbCrLf & "Qta=3" & vbCrLf & "Prezzo=4,50" & vbCrLf & "Sconto=" & vbCrLf & "CodIVA=22" & vbCrLf & "Reparto=2" & vbCrLf &
        "[Pagamento1]" & vbCrLf & "TipoPagamento=0" & vbCrLf & "MetodoPagamento=CONTANTI" & vbCrLf & "ImportoPagamento=20,00" & vbCrLf &
        "[Pagamento2]" & vbCrLf & "TipoPagamento=2" & vbCrLf & "MetodoPagamento=CARTA DI CREDITO" & vbCrLf & "ImportoPagamento=10,70" & vbCrLf

    ''' <summary>Writes the request, starts FP_Epson.exe BelneNix, waits for Esito as BelneNix does; returns [Risposta].</summary>
    Private Function Esegui(ByVal richiesta As String) As Dictionary(Of String, String)
        ' Under Mono the application-data folder is $HOME/.config when XDG_CONFIG_HOME is unset.
        ' That is why the variable is removed below and the request is written here.
        Dim cartella As String = Path.Combine(m_Home, ".config", "BelneNix", "Temp")
        Directory.CreateDirectory(cartella)
        Dim fileScontrino As String = Path.Combine(cartella, "Scontrino.ini")
        File.WriteAllText(fileScontrino, richiesta)
        ' The executable path is quoted in case the test output folder contains spaces.
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FP_Epson.exe") & """ BelneNix")
        ' EnvironmentVariables only reaches the child process when shell execution is off.
        psi.UseShellExecute = False
        psi.EnvironmentVariables("HOME") = m_Home
        psi.EnvironmentVariables.Remove("XDG_CONFIG_HOME")
        ' MONO_IOMAP=all lets Mono match paths without regard to case and with backslashes.
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        ' Italian culture, in line with the comma decimals used in the request and in the expected
        ' answers.
        psi.EnvironmentVariables("LANG") = "it_IT.UTF-8"
        Dim risposta As Dictionary(Of String, String)
        Using p As Process = Process.Start(psi)
            ' Checks every 200 ms and stops at whichever comes first: Esito appears, the process
            ' exits, or 60 seconds pass.
            Dim limite As Date = Now.AddSeconds(60)
            Do
                Threading.Thread.Sleep(200)
                risposta = LeggiRisposta(fileScontrino)
            Loop While Not risposta.ContainsKey("Esito") AndAlso Not p.HasExited AndAlso Now < limite
            ' With "ok" FP_Epson ends by itself; any other answer stays on its form.
            If Not p.WaitForExit(If(risposta.ContainsKey("Esito") AndAlso risposta("Esito") = "ok", 30000, 1000)) Then p.Kill()
        End Using
        ' The file is read again after the process has exited or been killed, so the result is the
        ' file as the process left it, not the last polling snapshot.
        Return LeggiRisposta(fileScontrino)
    End Function

    ''' <summary>
    ''' Keeps only the key=value lines of the [Risposta] section. A file without that section gives
    ''' an empty dictionary, and a repeated key keeps its last value.
    ''' </summary>
    Private Shared Function LeggiRisposta(ByVal fileScontrino As String) As Dictionary(Of String, String)
        Dim risposta As New Dictionary(Of String, String)
        Dim sezione As String = ""
        For Each riga In File.ReadAllLines(fileScontrino)
            If riga.StartsWith("[") Then
                sezione = riga.Trim("["c, "]"c)
            ElseIf sezione = "Risposta" AndAlso riga.Contains("=") Then
                ' The key is the text before the first '=' and the value is everything after it,
                ' so A=b=c maps A to b=c.
                risposta(riga.Split("="c)(0)) = riga.Substring(riga.IndexOf("="c) + 1)
            End If
        Next
        Return risposta
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(m_Home) Then Directory.Delete(m_Home, True)
    End Sub

    <Fact>
    Public Sub StampaLoScontrinoEScriveNumeroChiusuraEImportoDellaStampante()
        ' In a fresh home this is the first receipt of the first closure. A second run in the same
        ' home moves the number on to 0002.
        Dim r = Esegui(Scontrino)
        Assert.Equal("ok", r("Esito"))
        Assert.Equal("0001", r("UltimoScontrinoNumero"))
        Assert.Equal("0001", r("UltimoScontrinoChiusura"))
        Assert.Equal("29,20", r("UltimoScontrinoImporto"))
        Assert.Equal(Today.Day.ToString(), r("UltimoScontrinoGiorno"))
        Assert.Equal(Today.Year.ToString(), r("UltimoScontrinoAnno"))
        Assert.Equal("0002", Esegui(Scontrino)("UltimoScontrinoNumero"))
    End Sub

    <Fact>
    Public Sub ChiusuraGiornalieraApreLaChiusuraSuccessiva()
        Esegui(Scontrino)
        ' After the daily closure the receipt number restarts at 0001 and the closure number moves
        ' to 0002.
        Assert.Equal("ok", Esegui(Parametri & "Operazione=ChiusuraGiornaliera" & vbCrLf)("Esito"))
        Dim r = Esegui(Scontrino)
        Assert.Equal("0001", r("UltimoScontrinoNumero"))
        Assert.Equal("0002", r("UltimoScontrinoChiusura"))
    End Sub

    <Fact>
    Public Sub RistampaUnoScontrinoDellaGiornata()
        Esegui(Scontrino)
        ' Reprinting today's receipt 0001 succeeds but writes no UltimoScontrino keys, since no
        ' new receipt is issued.
        Dim r = Esegui(Parametri & "Operazione=RistampaScontrino" & vbCrLf & "Giorno=" & Today.Day & vbCrLf & "Mese=" & Today.Month & vbCrLf &
                       "Anno=" & Today.Year & vbCrLf & "DaNumero=0001" & vbCrLf & "ANumero=0001" & vbCrLf)
        Assert.Equal("ok", r("Esito"))
        Assert.False(r.ContainsKey("UltimoScontrinoNumero"))
    End Sub

    <Fact>
    Public Sub UnTestoConEcommercialeVirgoletteEParentesiAngolariVieneStampato()
        ' Only the descriptions change, so the total stays at 29,20 even with &, quotes and angle
        ' brackets in the text.
        Dim r = Esegui(Scontrino.Replace("Testo=PANE INTEGRALE", "Testo=PANE & OLIO").Replace("Testo=Offerta della settimana", "Testo=Offerta ""<3 x 2>"""))
        Assert.Equal("ok", r("Esito"))
        Assert.Equal("29,20", r("UltimoScontrinoImporto"))
    End Sub

    Private Function Annullo(ByVal chiusura As String, ByVal numero As String) As Dictionary(Of String, String)
        ' DataScontrino is today's date as day, month and year in two, two and four digits, with
        ' no separators.
        Return Esegui(Parametri & "Operazione=AnnulloScontrino" & vbCrLf & "DataScontrino=" & Format(Today, "ddMMyyyy") & vbCrLf &
                      "NumeroScontrino=" & numero & vbCrLf & "NumeroChiusura=" & chiusura & vbCrLf)
    End Function

    <Fact>
    Public Sub AnnullaUnoScontrinoEmesso()
        Esegui(Scontrino)
        Dim r = Annullo("0001", "0001")
        Assert.Equal("ok", r("Esito"))
        ' The void takes the next number, 0002, in the same closure, and reports the voided
        ' receipt's amount, 29,20.
        Assert.Equal("0002", r("UltimoScontrinoNumero"))
        Assert.Equal("0001", r("UltimoScontrinoChiusura"))
        Assert.Equal("29,20", r("UltimoScontrinoImporto"))
    End Sub

    <Fact>
    Public Sub LAnnulloDiUnoScontrinoMaiEmessoTornaComeErroreDellaStampante()
        Esegui(Scontrino)
        ' Only receipt 0001 exists, so voiding 0007 fails. The printer's error text comes back as
        ' Esito, and no receipt keys are written.
        Dim r = Annullo("0001", "0007")
        Assert.Equal("code: PRINTER ERROR (status: 2)", r("Esito"))
        Assert.False(r.ContainsKey("UltimoScontrinoNumero"))
    End Sub

End Class
