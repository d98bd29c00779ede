' Two button handlers on the form drive the Epson fiscal printer through the external helper
' FP_Epson.exe: one reprints a past receipt and the other cancels an old one. Each handler checks
' that the helper exists, that the printer parameters are set and that the device answers a ping.
' It then asks the user for the receipt data through input boxes. The request is written as keys
' into the INI file at g_PercorsoFileScontrino_Epson, the helper is launched, and the handler
' polls that same file until a Risposta/Esito value appears. The INI file is the only channel
' shared with the helper, so it is deleted before each request.
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.Threading.Thread

Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reprint handler: checks run cheapest first (file, parameters, serial), and the ping runs
    ''' only after the wait cursor is shown, so every exit from that point on restores the cursor.
    ''' </summary>
    Private Sub RistampaScontrino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RistampaScontrino.Click

        Dim cm As New MySqlCommand
        Dim DataDaRichiedere As Date = Nothing
        Dim DataScontrinoDaRistampare As String
        Dim NumeroScontrinoDaRistampare As String

        ' The helper is looked up in the application's own folder because it is later started from
        ' that same path.
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\FP_Epson.exe") = False Then

            MsgBox("Attenzione, l'exe di comunicazione Epson non è presente!", MsgBoxStyle.Critical)
            Exit Sub

        End If

        ' An empty IP or port aborts before any network access or user prompt.
        If Parametro_IPEpson = "" Or Parametro_PortaEpson = "" Then

            MsgBox("Parametri MF non trovati!", MsgBoxStyle.Critical)
            Exit Sub

        End If


        If Parametro_SerialeEpson = "" Then

            MsgBox("Seriale stampante non inserito!", MsgBoxStyle.Critical)
            Exit Sub

        Else

            Me.Cursor = Cursors.WaitCursor

            ' Ping with a 2000 ms timeout; an unreachable device stops here, before the INI file
            ' is touched.
            If My.Computer.Network.Ping(Parametro_IPEpson, 2000) = False Then
                MsgBox("Attenzione, misuratore fiscale non trovato all'indirizzo IP: " & Parametro_IPEpson, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Removing the old file means the poll below cannot read an Esito left by a previous
            ' operation, and the keys written next start in a fresh file.
            If System.IO.File.Exists(g_PercorsoFileScontrino_Epson) = True Then

                System.IO.File.Delete(g_PercorsoFileScontrino_Epson)
                Application.DoEvents()

            End If

            ' The prompt is prefilled with today's date in the current culture's short format;
            ' IsDateCris must accept it before DateValue parses it.
            DataScontrinoDaRistampare = InputBox("Inserire la data dello scontrino da ristampare:", "Ristampa Scontrino", FormatDateTime(Now.Date, DateFormat.ShortDate))
            If Not IsDateCris(DataScontrinoDaRistampare) Then
                Me.Cursor = Cursors.Default

                Exit Sub
            End If

            DataDaRichiedere = DateValue(DataScontrinoDaRistampare)

            'Numero Scontrino
            Dim NumeroScontrinoDaRistampareInt As String = InputBox("Inserire il numero dello scontrino da ristampare (es. 0025):", "Ristampa Scontrino", "")
            ' The number stays text, so a value typed as 0025 reaches the helper with its leading
            ' zeros; only blank or whitespace input is rejected.
            If Trim(NumeroScontrinoDaRistampareInt) = "" Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            NumeroScontrinoDaRistampare = NumeroScontrinoDaRistampareInt

            ' Every Parametri key must be written before Process.Start, since the helper is
            ' launched only after the request is complete.
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "DataCreazione", Now, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Tipo", "Epson", False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "IP", Parametro_IPEpson, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Porta", Parametro_PortaEpson, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Operazione", "RistampaScontrino", False)


            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "SerialeStampante", Parametro_SerialeEpson, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Operatore", Parametro_OperatoreEpson, False)

            ' The date is split into separate day, month and year keys for the reprint request.
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Giorno", DataDaRichiedere.Day, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Mese", DataDaRichiedere.Month, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Anno", DataDaRichiedere.Year, False)
            ' DaNumero and ANumero get the same value, so the requested range covers exactly one
            ' receipt.
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "DaNumero", NumeroScontrinoDaRistampare, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "ANumero", NumeroScontrinoDaRistampare, False)

            Dim info As New ProcessStartInfo()
            info.FileName = IO.Path.Combine(My.Application.Info.DirectoryPath, "FP_Epson.exe")
            ' The helper receives the fixed argument BelneNix; the request details travel only
            ' through the INI file.
            info.Arguments = "BelneNix"

            Process.Start(info)

            ' After an initial half-second wait, the loop sleeps on the UI thread in 500 ms steps
            ' until the helper writes a non-empty Esito.
            Sleep(500)

            While LeggiSuIni(g_PercorsoFileScontrino_Epson, "Risposta", "Esito", "", False) = ""

                Sleep(500)

            End While

            ' Only an Esito of exactly "ok" is logged; any other value ends quietly with the
            ' cursor restored.
            If LeggiSuIni(g_PercorsoFileScontrino_Epson, "Risposta", "Esito", "", False) = "ok" Then

                If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Ristampa scontrino n° " & NumeroScontrinoDaRistampare & " del " & DataDaRichiedere, False)
            End If

            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Cancel handler: runs the same checks as the reprint handler, then also asks for the daily
    ''' closure number, the receipt total and the VAT total.
    ''' </summary>
    Private Sub AnnullaVecchioScontrino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnullaVecchioScontrino.Click

        Dim cm As New MySqlCommand
        Dim DataDaRichiedere As Date = Nothing
        Dim DataScontrinoDaRistampare As String
        Dim NumeroScontrinoDaRistampare As String
        Dim NumeroChiusuraDaRistampare As String
        Dim TotaleDaRistampare As String
        Dim TotaleIvaDaRistampare As String

        Dim Totale As Double = 0
        Dim TotaleIva As Double = 0

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\FP_Epson.exe") = False Then

            MsgBox("Attenzione, l'exe di comunicazione Epson non è presente!", MsgBoxStyle.Critical)
            Exit Sub

        End If

        If Parametro_IPEpson = "" Or Parametro_PortaEpson = "" Then

            MsgBox("Parametri MF non trovati!", MsgBoxStyle.Critical)
            Exit Sub

        End If


        If Parametro_SerialeEpson = "" Then

            MsgBox("Seriale stampante non inserito!", MsgBoxStyle.Critical)
            Exit Sub

        Else

            Me.Cursor = Cursors.WaitCursor

            If My.Computer.Network.Ping(Parametro_IPEpson, 2000) = False Then
                MsgBox("Attenzione, misuratore fiscale non trovato all'indirizzo IP: " & Parametro_IPEpson, MsgBoxStyle.Critical)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            If System.IO.File.Exists(g_PercorsoFileScontrino_Epson) = True Then

                System.IO.File.Delete(g_PercorsoFileScontrino_Epson)
                Application.DoEvents()

            End If

            DataScontrinoDaRistampare = InputBox("Inserire la data dello scontrino da ristampare:", "Annullo Scontrino", FormatDateTime(Now.Date, DateFormat.ShortDate))
            If Not IsDateCris(DataScontrinoDaRistampare) Then
                Me.Cursor = Cursors.Default

                Exit Sub
            End If

            DataDaRichiedere = DateValue(DataScontrinoDaRistampare)

            ' Blank input at any prompt aborts with the cursor restored, and no INI keys are
            ' written.
            Dim NumeroChiusuraDaRistampareInt As String = InputBox("Inserire il numero della chiusura giornaliera dello scontrino da annullare:", "Annullo Scontrino", "")
            If Trim(NumeroChiusuraDaRistampareInt) = "" Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            NumeroChiusuraDaRistampare = NumeroChiusuraDaRistampareInt

            'Numero Scontrino
            Dim NumeroScontrinoDaRistampareInt As String = InputBox("Inserire il numero dello scontrino da ristampare (es. 0025):", "Annullo Scontrino", "")
            If Trim(NumeroScontrinoDaRistampareInt) = "" Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            NumeroScontrinoDaRistampare = NumeroScontrinoDaRistampareInt

            TotaleDaRistampare = InputBox("Inserire il totale complessivo dello scontrino da annullare:", "Annullo Scontrino", "")
            ' A total that converts to 0 aborts; otherwise the text is converted a second time to
            ' fill Totale.
            If ConvertiInNumero(TotaleDaRistampare) = 0 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            Totale = ConvertiInNumero(TotaleDaRistampare)

            TotaleIvaDaRistampare = InputBox("Inserire il totale dell'iva dello scontrino da annullare:", "Annullo Scontrino", "")
            ' The VAT total follows the same rule, so a receipt with zero VAT cannot be entered
            ' here.
            If ConvertiInNumero(TotaleIvaDaRistampare) = 0 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            TotaleIva = ConvertiInNumero(TotaleIvaDaRistampare)

            ' Both amounts are negated, so a total of 12.50 becomes -12.50.
            Totale = Totale * -1
            TotaleIva = TotaleIva * -1

            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "DataCreazione", Now, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Tipo", "Epson", False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "IP", Parametro_IPEpson, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Porta", Parametro_PortaEpson, False)
            ' The operation name tells the helper which request to carry out; the remaining keys
            ' follow the same layout as in the reprint handler.
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Operazione", "AnnulloScontrino", False)


            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "SerialeStampante", Parametro_SerialeEpson, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Operatore", Parametro_OperatoreEpson, False)

            ' Unlike the reprint request, the date goes out as one ddMMyyyy string, so day 5 of
            ' month 3 becomes 0503 followed by the four-digit year.
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "DataScontrino", Format(DataDaRichiedere, "ddMMyyyy"), False)
            ' The receipt number and the closure number are written as typed; together with the
            ' date they identify the receipt being cancelled.
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "NumeroScontrino", NumeroScontrinoDaRistampare, False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "NumeroChiusura", NumeroChiusuraDaRistampare, False)

            Dim info As New ProcessStartInfo()
            info.FileName = IO.Path.Combine(My.Application.Info.DirectoryPath, "FP_Epson.exe")
            info.Arguments = "BelneNix"

            Process.Start(info)

            Sleep(500)

            ' Same polling as in the reprint handler: it waits for any non-empty Esito from the
            ' helper.
            While LeggiSuIni(g_PercorsoFileScontrino_Epson, "Risposta", "Esito", "", False) = ""

                Sleep(500)

            End While

            If LeggiSuIni(g_PercorsoFileScontrino_Epson, "Risposta", "Esito", "", False) = "ok" Then

                ' The log entry joins closure and receipt with a dash, so closure 12 and receipt
                ' 0025 appear as 12-0025.
                If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Annullamento scontrino " & NumeroChiusuraDaRistampare & "-" & NumeroScontrinoDaRistampare & " del " & DataDaRichiedere, False)
            End If

            Me.Cursor = Cursors.Default

        End If

    End Sub


End Class
