' Issues a counter receipt for the sale shown in the grid Griglia. StampaScontrino_Click picks the
' path from the form's communication method: the Epson path writes the sale as sections and keys
' into the file at g_PercorsoFileScontrino_Epson, starts FP_Epson.exe, and waits for that program
' to write its answer back into the same file, while the other methods go to
' EmissioneScontrinoXonXoff. The totals, received amount, payment, tax code and lottery code come
' from the grid and from the fields of F_Banco_SubTotale. The outcome is left in
' g_EmessoScontrino. The helper functions turn payment descriptions and VAT codes into printer
' codes, and reformat prices and quantities with the decimal separator chosen on the form.
Imports MySql.Data.MySqlClient
Partial Public Class F_Banco_MF
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the preconditions in a fixed order: the helper exe is present, the IP and port are
    ''' set, the printer serial is set, and the printer answers a ping. Each failed check shows a
    ''' message and exits before anything is written, so no half-built request file is left behind.
    ''' </summary>
    Public Sub EmissioneScontrinoDriverEpson()
        ' Any runtime error from here on, such as a file write, a cell conversion or the process
        ' start, jumps to Errore. That handler closes the form without setting g_EmessoScontrino.
        On Error GoTo Errore
        Dim Cmd As New MySqlCommand

        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\FP_Epson.exe") = False Then
            Dim ris As Integer = MsgBox("Attenzione, l'exe di comunicazione Epson non è presente!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Parametro_IPEpson = "" Or Parametro_PortaEpson = "" Then
            Dim ris As Integer = MsgBox("Parametri MF non trovati!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Parametro_SerialeEpson = "" Then
            Dim ris As Integer = MsgBox("Seriale stampante non inserito!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The ping blocks the UI thread for up to 2000 ms, which is why the wait cursor is set
        ' just before it.
        Dim Ping As Boolean = My.Computer.Network.Ping(Parametro_IPEpson, 2000)
        If Ping = False Then
            Dim ris As Integer = MsgBox("Attenzione, misuratore fiscale non trovato all'indirizzo IP: " & Parametro_IPEpson, MsgBoxStyle.Critical)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        ' Deleting the file also removes any Risposta section left by an earlier run. Without
        ' this, the wait loop below would read the old Esito and return at once.
        If System.IO.File.Exists(g_PercorsoFileScontrino_Epson) = True Then
            'elimino il file prima di iniziare la scrittura delle righe della transazione
            System.IO.File.Delete(g_PercorsoFileScontrino_Epson)
            Application.DoEvents()
        End If

        Dim Riga As Integer
        Dim NumeroRiga As Integer = 0
        Dim ScontoSuTotale As Double = 0
        Dim Ritorno As Boolean
        Dim Prezzo As Double
        Dim IVA As Double
        Dim TotaleScontrino As Double = 0
        Dim TotaleIva As Double = 0

        ' The first pass computes the totals. For each row, column 2 is the quantity and column 3
        ' the unit price with VAT. SottraiIva is given that price and column 7, and its result is
        ' taken as the net part: quantity × net goes to TotaleScontrino and quantity × (price −
        ' net) goes to TotaleIva. For example, with quantity 2, price 12.20 and SottraiIva
        ' returning 10.00, this adds 20.00 and 4.40, so the two sums give 24.40. Discount rows are
        ' summed as well, with the sign of their own column 3.
        For Riga = 0 To Griglia.RowCount - 1
            Prezzo = ConvertiInNumero(Griglia.Rows.Item(Riga).Cells(2).FormattedValue)
            TotaleScontrino += (Prezzo * SottraiIva(ConvertiInNumero(Griglia.Rows.Item(Riga).Cells(3).FormattedValue), ConvertiInNumero(Griglia.Rows.Item(Riga).Cells(7).FormattedValue)))
            TotaleIva += (Prezzo * (ConvertiInNumero(Griglia.Rows.Item(Riga).Cells(3).FormattedValue) - SottraiIva(ConvertiInNumero(Griglia.Rows.Item(Riga).Cells(3).FormattedValue), ConvertiInNumero(Griglia.Rows.Item(Riga).Cells(7).FormattedValue))))
            ' "Sconto Totale" and "Abbuono Totale" rows go to the printer as one discount on the
            ' subtotal.
            If Griglia.Rows.Item(Riga).Cells(8).FormattedValue.ToString.EndsWith("Totale") Then ScontoSuTotale += Math.Abs(ConvertiInNumero(Griglia.Rows.Item(Riga).Cells(3).FormattedValue))
        Next

        ' The Parametri section is the header of the request: printer address, operator, amounts
        ' and customer codes. ScontoSuTotale is written as an empty value when no total discount
        ' rows were found.
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "DataCreazione", Now, False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Tipo", "Epson", False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "IP", Parametro_IPEpson, False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Porta", Parametro_PortaEpson, False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Operazione", "Scontrino", False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "SerialeStampante", Parametro_SerialeEpson, False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "Operatore", Parametro_OperatoreEpson, False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "ImportoRicevuto", FormatNumber(ConvertiInNumero(F_Banco_SubTotale.Importo.Text), 2), False)
        ' TotaleScontrino + TotaleIva is quantity × price summed over all rows, discounts
        ' included. The same figure is written to the log on success.
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "TotaleScontrino", FormatNumber(TotaleScontrino + TotaleIva, 2), False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "ScontoSuTotale", IIf(ScontoSuTotale = 0, "", FormatNumber(ScontoSuTotale, 2)), False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "MessaggioFineScontrino", Parametro_MessaggioFineScontrinoEpson, False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "CodiceFiscale", Trim(F_Banco_SubTotale.PartitaIvaCodiceFiscale.Text), False)
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Parametri", "CodiceLotteria", Trim(F_Banco_SubTotale.CodiceLotteria.Text), False)

        For Riga = 0 To Griglia.RowCount - 1
            ' Rows whose column 8 mentions Abbuono or Sconto are not written as items; an item
            ' discount shows up as the Sconto of the item just above it. Sections are numbered
            ' without gaps (Riga1, Riga2...), because FP_Epson stops reading at the first missing
            ' section.
            If Not Griglia.Rows.Item(Riga).Cells(8).FormattedValue.ToString.Contains("Abbuono") And Not Griglia.Rows.Item(Riga).Cells(8).FormattedValue.ToString.Contains("Sconto") Then
                NumeroRiga = NumeroRiga + 1
                ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Tipo", "Articolo", False)
                ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Testo", Griglia.Rows.Item(Riga).Cells(1).FormattedValue, False)
                ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Qta", Griglia.Rows.Item(Riga).Cells(2).FormattedValue, False)
                ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Prezzo", FormatNumber(ConvertiInNumero(Griglia.Rows.Item(Riga).Cells(3).FormattedValue), 2), False)
                ' A row can only take an item discount if another row exists below it; this check
                ' keeps Riga + 1 inside the grid on the last row. The discount is matched only by
                ' the exact texts "Abbuono Articolo" or "Sconto Articolo" and is written as an
                ' absolute value. For example, an item followed by a "Sconto Articolo" row of
                ' −1.50 gets Sconto = 1.50.
                If Not (Griglia.RowCount < Riga + 2) Then
                    If Griglia.Rows.Item(Riga + 1).Cells(8).FormattedValue = "Abbuono Articolo" Or Griglia.Rows.Item(Riga + 1).Cells(8).FormattedValue = "Sconto Articolo" Then
                        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Sconto", FormatNumber(Math.Abs(ConvertiInNumero(Griglia.Rows.Item(Riga + 1).Cells(3).FormattedValue)), 2), False)
                    Else
                        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Sconto", "", False)
                    End If
                Else
                    ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Sconto", "", False)
                End If

                ' Column 5 holds the VAT code. It is written as it is and also used below to
                ' choose the department.
                ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "CodIVA", Griglia.Rows.Item(Riga).Cells(5).FormattedValue, False)

                ' The VAT code is compared with each of the five configured department parameters
                ' in turn. If several match, the last match overwrites Reparto. If none match, no
                ' Reparto key is written for the row.
                If Griglia.Rows.Item(Riga).Cells(5).FormattedValue = Parametro_IvaReparto1Epson Then
                    ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Reparto", "1", False)
                End If
                If Griglia.Rows.Item(Riga).Cells(5).FormattedValue = Parametro_IvaReparto2Epson Then
                    ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Reparto", "2", False)
                End If
                If Griglia.Rows.Item(Riga).Cells(5).FormattedValue = Parametro_IvaReparto3Epson Then
                    ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Reparto", "3", False)
                End If
                If Griglia.Rows.Item(Riga).Cells(5).FormattedValue = Parametro_IvaReparto4Epson Then
                    ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Reparto", "4", False)
                End If
                If Griglia.Rows.Item(Riga).Cells(5).FormattedValue = Parametro_IvaReparto5Epson Then
                    ScriviSuIni(g_PercorsoFileScontrino_Epson, "Riga" & NumeroRiga, "Reparto", "5", False)
                End If

            End If
        Next

        ' When a payment description is set, its code comes from the configuration file, and a
        ' description found there under no number gives an empty TipoPagamento. With no
        ' description, the payment defaults to code "0" with CONTANTI.
        If F_Banco_SubTotale.PagamentoScontrino.Text <> "" Then
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Pagamento1", "TipoPagamento", TrovaCodicePagamentoEpsonDaDescrizione(F_Banco_SubTotale.PagamentoScontrino.Text), False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Pagamento1", "MetodoPagamento", F_Banco_SubTotale.PagamentoScontrino.Text, False)
        Else
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Pagamento1", "TipoPagamento", "0", False)
            ScriviSuIni(g_PercorsoFileScontrino_Epson, "Pagamento1", "MetodoPagamento", "CONTANTI", False)
        End If

        ' Only one payment section is written, and its amount is the same received amount written
        ' as ImportoRicevuto.
        ScriviSuIni(g_PercorsoFileScontrino_Epson, "Pagamento1", "ImportoPagamento", FormatNumber(ConvertiInNumero(F_Banco_SubTotale.Importo.Text), 2), False)

        ' The helper is started without keeping a handle on the process. The answer is read only
        ' from the request file, with "BelneNix" passed as its only argument.
        Dim startInfo As New ProcessStartInfo()
        startInfo.FileName = IO.Path.Combine(My.Application.Info.DirectoryPath, "FP_Epson.exe")
        startInfo.Arguments = "BelneNix"
        Process.Start(startInfo)
        Me.Cursor = Cursors.WaitCursor
        System.Threading.Thread.Sleep(500)
        ' The file is reread every 500 ms, and the loop exits only once Risposta/Esito is
        ' non-empty. The UI thread stays blocked the whole time, so the wait cursor set above
        ' remains shown.
        Do While LeggiSuIni(g_PercorsoFileScontrino_Epson, "Risposta", "Esito", "", False) = ""
            System.Threading.Thread.Sleep(500)
        Loop
        ' Only the exact value "ok" counts as success; it logs the user, machine and total, and
        ' sets the flag.
        If LeggiSuIni(g_PercorsoFileScontrino_Epson, "Risposta", "Esito", "", False) = "ok" Then
            ScriviLog(g_Utente, My.Computer.Name, DateTime.Now, "Emissione scontrino da banco - Importo: " & FormatNumber(TotaleScontrino + TotaleIva, 2), False)
            g_EmessoScontrino = True
        Else
            ' Any other Esito is the printer's error: the receipt is not issued.
            MsgBox(LeggiSuIni(g_PercorsoFileScontrino_Epson, "Risposta", "Esito", "", False), MsgBoxStyle.Critical)
            g_EmessoScontrino = False
        End If

        ' The form closes on success and on failure alike, so callers learn the result from
        ' g_EmessoScontrino rather than from the form.
        Me.Close()
        Me.Cursor = Cursors.Default
        On Error GoTo 0

        Exit Sub
' Reached through On Error. It restores the cursor, shows the error text and closes the form, and
' leaves g_EmessoScontrino as it was.
Errore:
        Me.Cursor = Cursors.Default
        Dim Answer As Integer = MsgBox(Err.Description, MsgBoxStyle.Critical)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads four code and description pairs from the ParametriEpson section of the register
    ''' configuration file on every call. Select Case returns the code of the first description
    ''' equal to the input, so with duplicate descriptions the lowest number wins. An input with no
    ''' match returns "".
    ''' </summary>
    Public Function TrovaCodicePagamentoEpsonDaDescrizione(ByVal DescrizioneTMP As String) As String
        TrovaCodicePagamentoEpsonDaDescrizione = ""

        Dim CodicePagamentoEpson1 As String = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento1", "", False)

        Dim DescrizionePagamento1 As String = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento1", "", False)

        Dim CodicePagamentoEpson2 As String = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento2", "", False)

        Dim DescrizionePagamento2 As String = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento2", "", False)

        Dim CodicePagamentoEpson3 As String = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento3", "", False)

        Dim DescrizionePagamento3 As String = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento3", "", False)

        Dim CodicePagamentoEpson4 As String = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento4", "", False)

        Dim DescrizionePagamento4 As String = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento4", "", False)

        Select Case DescrizioneTMP
            Case DescrizionePagamento1
                TrovaCodicePagamentoEpsonDaDescrizione = CodicePagamentoEpson1
            Case DescrizionePagamento2
                TrovaCodicePagamentoEpsonDaDescrizione = CodicePagamentoEpson2
            Case DescrizionePagamento3
                TrovaCodicePagamentoEpsonDaDescrizione = CodicePagamentoEpson3
            Case DescrizionePagamento4
                TrovaCodicePagamentoEpsonDaDescrizione = CodicePagamentoEpson4
            Case Else
        End Select

    End Function

    ''' <summary>
    ''' Only the exact text "EPSON FP 81II RT" uses the Epson path. Both Xon/Xoff options, and any
    ''' other or empty text, go to EmissioneScontrinoXonXoff.
    ''' </summary>
    Public Sub StampaScontrino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaScontrino.Click

        Select Case MetodoDiComunicazione.Text
            Case "Seriale (Xon / Xoff)", "TCP / IP (Xon / Xoff)"
                Call EmissioneScontrinoXonXoff()

            Case "EPSON FP 81II RT"
                Call EmissioneScontrinoDriverEpson()

            Case Else
                Call EmissioneScontrinoXonXoff()
        End Select


    End Sub

    ''' <summary>
    ''' Maps a fixed set of payment descriptions to the codes "1T" to "7T". Any other text, and any
    ''' difference in case or spacing, falls back to "4T", the same code as PAGAMENTO GENERICO.
    ''' </summary>
    Public Function TrovaTipoPagamento(ByVal TipoPagamento As String) As String
        TrovaTipoPagamento = ""

        Select Case TipoPagamento
            Case "CONTANTI"
                TrovaTipoPagamento = "1T"
            Case "ASSEGNO"
                TrovaTipoPagamento = "2T"
            Case "CARTA ELETTRONICA"
                TrovaTipoPagamento = "3T"
            Case "PAGAMENTO GENERICO"
                TrovaTipoPagamento = "4T"
            Case "BUONO PASTO"
                TrovaTipoPagamento = "5T"
            Case "SOSPENSIONE"
                TrovaTipoPagamento = "6T"
            Case "CREDITO"
                TrovaTipoPagamento = "7T"
            Case Else
                TrovaTipoPagamento = "4T"
        End Select

    End Function

    ''' <summary>
    ''' Scans GroupBox2 in the order of its Controls collection and stops at the first ComboBox
    ''' whose Text equals the VAT code. That box's Tag, from 1 to 10, selects which RepartoPLU text
    ''' box supplies the department. A Tag outside 1 to 10 still ends the scan and returns "", and
    ''' so does finding no matching box.
    ''' </summary>
    Public Function TrovaRepartoPLU(ByVal CodiceIvaTMP As Object) As String
        TrovaRepartoPLU = ""

        For Each c As Object In GroupBox2.Controls
            If c.GetType.Name = "ComboBox" Then
                ' The parameter and the control are both Object, so the comparison and the .text
                ' and .tag reads are resolved at run time.
                If CodiceIvaTMP = c.text Then
                    Dim NomeOggetto As Object = c.tag
                    Select Case NomeOggetto
                        Case 1
                            Dim CodiceReparto As String = RepartoPLU1.Text
                            TrovaRepartoPLU = CodiceReparto
                        Case 2
                            Dim CodiceReparto As String = RepartoPLU2.Text
                            TrovaRepartoPLU = CodiceReparto
                        Case 3
                            Dim CodiceReparto As String = RepartoPLU3.Text
                            TrovaRepartoPLU = CodiceReparto
                        Case 4
                            Dim CodiceReparto As String = RepartoPLU4.Text
                            TrovaRepartoPLU = CodiceReparto
                        Case 5
                            Dim CodiceReparto As String = RepartoPLU5.Text
                            TrovaRepartoPLU = CodiceReparto
                        Case 6
                            Dim CodiceReparto As String = RepartoPLU6.Text
                            TrovaRepartoPLU = CodiceReparto
                        Case 7
                            Dim CodiceReparto As String = RepartoPLU7.Text
                            TrovaRepartoPLU = CodiceReparto
                        Case 8
                            Dim CodiceReparto As String = RepartoPLU8.Text
                            TrovaRepartoPLU = CodiceReparto
                        Case 9
                            Dim CodiceReparto As String = RepartoPLU9.Text
                            TrovaRepartoPLU = CodiceReparto
                        Case 10
                            Dim CodiceReparto As String = RepartoPLU10.Text
                            TrovaRepartoPLU = CodiceReparto
                    End Select
                    Exit For
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' Formats the value with ConvertiInNumero and "0.00", then keeps only the digits. Either
    ''' separator character is replaced by the one chosen on the form. With Nessuno the decimals
    ''' become implied: 12.5 becomes "12.50" with Punto and "1250" with Nessuno. Other characters,
    ''' such as a minus sign, are dropped, so −3 becomes "300" with Nessuno.
    ''' </summary>
    Public Function ConvertiInPrezzo(ByVal Prz As String) As String
        'La funzione converte in testo, togliendo eventuali caratteri alfabetici
        Dim PrezzoTMP As String = ""
        Dim Posizione As Integer
        Dim Valore As String
        Dim SeparatoreDecimali As String = ""
        'convertire in numerico
        Dim Prezzo As String
        Prezzo = ""
        Posizione = 0
        Valore = ""

        Dim LunghezzaCifra As Integer
        ' If the combo text is none of the three options, SeparatoreDecimali stays "" and the
        ' result looks the same as with Nessuno.
        Select Case SeparatoreDecimaliPrezzo.Text
            Case "Nessuno"
                SeparatoreDecimali = ""
            Case "Punto"
                SeparatoreDecimali = "."
            Case "Virgola"
                SeparatoreDecimali = ","
        End Select

        Prezzo = Format(ConvertiInNumero(Prz), "0.00")

        For Posizione = 1 To Len(Prezzo)
            Valore = Mid(Prezzo, Posizione, 1)
            Select Case Valore
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    PrezzoTMP = PrezzoTMP & Valore

                Case ","
                    PrezzoTMP = PrezzoTMP & SeparatoreDecimali
                Case "."
                    PrezzoTMP = PrezzoTMP & SeparatoreDecimali
                Case Else
                    'non lasciare nulla
                    'per il momento non faccio nulla se trovo altro
            End Select
        Next
        ' Fallback so the caller never receives an empty price string.
        If PrezzoTMP = "" Then
            PrezzoTMP = "0"
        End If
        Return PrezzoTMP
    End Function

    ''' <summary>
    ''' Unlike ConvertiInPrezzo, there is no fixed number of decimals. The number from
    ''' ConvertiInNumero is turned into text in the current culture's notation, and only the
    ''' separator is swapped: 1.5 shown as "1,5" becomes "1.5" with Punto. There is no Nessuno case,
    ''' so any other setting leaves SeparatoreDecimali as "" and the decimal separator is removed.
    ''' </summary>
    Public Function ConvertiInQuantita(ByVal Qta As String) As String
        Dim QuantitaTMP As String = ""
        Dim Posizione As Integer
        Dim Valore As String
        Dim SeparatoreDecimali As String = ""
        'convertire in numerico
        Dim Quantita As String
        Quantita = ""
        Posizione = 0
        Valore = ""

        Dim LunghezzaCifra As Integer
        Select Case SeparatoreDecimaliQuantita.Text
            Case "Punto"
                SeparatoreDecimali = "."
            Case "Virgola"
                SeparatoreDecimali = ","
        End Select

        Quantita = ConvertiInNumero(Qta)

        For Posizione = 1 To Len(Quantita)
            Valore = Mid(Quantita, Posizione, 1)
            Select Case Valore
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    QuantitaTMP = QuantitaTMP & Valore
                Case ","
                    QuantitaTMP = QuantitaTMP & SeparatoreDecimali
                Case "."
                    QuantitaTMP = QuantitaTMP & SeparatoreDecimali
                Case Else
                    ' Characters other than digits and separators are kept as they are here,
                    ' whereas the price version drops them.
                    QuantitaTMP = QuantitaTMP & Valore
            End Select
        Next
        Return QuantitaTMP
    End Function

End Class
