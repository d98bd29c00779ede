' Holds part of the payment-terms form. It previews a sample schedule of due dates and amounts
' from the terms typed on the form, and it blocks deletion of a payment code that documents still
' use. It also gives several fields placeholder behaviour. The preview runs from CalcolaEsempio to
' CalcolaScadenze, which calls CalcolaData once per installment and adds each result to the
' Scadenze list. CalcolaAgostoDicembre then rewrites those list entries in place, using the
' RataAgostoSaltata and RataDicembreSaltata flags. Rounding uses the globals g_DecimaliPrezzo and
' g_DecimaliValuta, and the query runs on the shared ConnessioneDB connection.
Imports MySql.Data.MySqlClient

Partial Public Class F_TabellaPagamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the calendar dialog preloaded with the current sample date through the global
    ''' g_DataSelezionata, and reads that global back once the modal dialog closes.
    ''' </summary>
    Private Sub DataEsempio_DoubleClick(sender As Object, e As System.EventArgs) Handles DataEsempio.DoubleClick

        ' Any runtime error in this handler is skipped, so a failure leaves the field as it was.
        On Error Resume Next

        g_DataSelezionata = DataEsempio.Text

        F_Calendario.ShowDialog()

        ' An empty value after the dialog leaves the existing date untouched.
        If g_DataSelezionata <> "" Then
            DataEsempio.Text = g_DataSelezionata
        End If

        On Error GoTo 0

    End Sub

    Private Sub DataEsempio_LostFocus(sender As Object, e As System.EventArgs) Handles DataEsempio.LostFocus

        ' Normalises what was typed into a date string; anything that still isn't a valid date is
        ' blanked, so CalcolaScadenze later finds no start date and shows no schedule.
        DataEsempio.Text = ConvertiInData(DataEsempio.Text)

        If IsDateCris(DataEsempio.Text) = False Then
            DataEsempio.Text = ""
        End If

    End Sub

    Private Sub Cancella_Click(sender As Object, e As System.EventArgs) Handles Cancella.Click

        ' Deletion is refused while any document row still references this payment code.
        If CreatiDocumentiConTipoPagamento(Codice.Text) = True Then

            MsgBox("Attenzione esistono documenti con questo tipo di pagamento, impossibile eliminare!", MsgBoxStyle.Critical)

        Else

            CancellaPagamento()

        End If

    End Sub

    ''' <summary>
    ''' Builds the preview list. Each entry is a due date from CalcolaData, followed by "...€
    ''' amount" whenever the installment amount is nonzero, and the whole list is adjusted for
    ''' August and December afterwards.
    ''' </summary>
    Public Sub CalcolaScadenze()
        Dim IvaSuOgniRata As Double
        Dim IvaAggiuntaSullaUltimaRata As Double
        Dim DataPartenza As Date
        Dim NumeroRata As Long
        Dim GiorniDaFineMese As Long
        Dim ImportoRata As Double
        Dim Totale As Double
        Dim Imponibile As Double
        Dim GiorniPrimaRata As Long
        Dim MesiTraRateCarica As Long
        Dim DecorrenzaPrima As String
        Dim MesiDaPrimaRata As Long
        Dim RipartizioneIvaCarica As String
        Dim GiorniRipresa As Long
        Dim NumeroRateCarica As Long

        ' The list is cleared before the date check, so an invalid sample date leaves the preview
        ' empty.
        Scadenze.Items.Clear()

        If IsDateCris(DataEsempio.Text) = True Then
            DataPartenza = DateValue(DataEsempio.Text)
        Else
            Exit Sub
        End If

        NumeroRateCarica = ConvertiInNumero(NumeroRate.Text)
        GiorniRipresa = ConvertiInNumero(MesiTraRatePiuGiorni.Text)
        GiorniDaFineMese = ConvertiInNumero(DecorrenzaPrimaRataPiuGiorni.Text)
        MesiTraRateCarica = ConvertiInNumero(MesiTraRate.Text)
        DecorrenzaPrima = DecorrenzaPrimaRata.Text
        GiorniPrimaRata = ConvertiInNumero(MesiPrimaRataPiuGiorni.Text)
        MesiDaPrimaRata = ConvertiInNumero(MesiPrimaRata.Text)
        RipartizioneIvaCarica = RipartizioneIva.Text
        Totale = ConvertiInNumero(TotaleImportoTXT.Text)
        Imponibile = ConvertiInNumero(ImponibileTXT.Text)

        'SEZIONE RATAZIONE

        If NumeroRateCarica > 1 Then

            ' Splits the whole total evenly and puts the rounding remainder on the last
            ' installment, e.g. 100 over 3 at 2 decimals gives 33.33, 33.33, 33.34.
            If RipartizioneIvaCarica = "Iva su tutte le rate" Then

                ' FormatNumber rounds to the price decimals and returns text, which is converted
                ' back into the Double.
                IvaSuOgniRata = FormatNumber(Totale / NumeroRateCarica, g_DecimaliPrezzo)
                IvaAggiuntaSullaUltimaRata = Totale - (IvaSuOgniRata * NumeroRateCarica)
                ImportoRata = IvaSuOgniRata

            End If

            ' The first installment carries only the VAT (total minus taxable), and the taxable is
            ' split over the other N-1, e.g. 122 and 100 over 3 gives 22, 50, 50.
            If RipartizioneIvaCarica = "1° rata solo iva" Then

                ImportoRata = Totale - Imponibile
                IvaSuOgniRata = FormatNumber(Imponibile / (NumeroRateCarica - 1), g_DecimaliPrezzo)
                IvaAggiuntaSullaUltimaRata = Imponibile - (IvaSuOgniRata * (NumeroRateCarica - 1))

            End If

            ' Splits the taxable over all N and adds all the VAT to the first, e.g. 122 and 100
            ' over 4 gives 47, 25, 25, 25.
            If RipartizioneIvaCarica = "Iva tutta sulla 1° rata" Then

                IvaSuOgniRata = FormatNumber(Imponibile / NumeroRateCarica, g_DecimaliPrezzo)
                IvaAggiuntaSullaUltimaRata = Imponibile - (IvaSuOgniRata * NumeroRateCarica)
                ImportoRata = IvaSuOgniRata + Totale - Imponibile

            End If

        Else

            ' With one installment, or a count of zero or less, the single installment is the
            ' whole total.
            ImportoRata = Totale
            IvaAggiuntaSullaUltimaRata = 0
            IvaSuOgniRata = 0

        End If

        'SEZIONE CALCOLA DATA SCADENZA

        Dim ImportoScadenza As Double

        If IsDateCris(DataPartenza) = True Then

            ' A count of zero or less runs no iterations and produces an empty list.
            For NumeroRata = 1 To Int(ConvertiInNumero(NumeroRate.Text))

                ' The first installment always takes ImportoRata, middle ones take the even share,
                ' and the last (when it isn't also the first) adds the rounding remainder.
                If NumeroRata < NumeroRateCarica Then
                    If NumeroRata = 1 Then
                        ImportoScadenza = ImportoRata
                    Else
                        ImportoScadenza = IvaSuOgniRata
                    End If
                Else
                    If NumeroRata = 1 Then
                        ImportoScadenza = ImportoRata
                    Else
                        ImportoScadenza = IvaSuOgniRata + IvaAggiuntaSullaUltimaRata
                    End If
                End If

                ' A zero amount adds the bare date, with no amount text.
                If ImportoScadenza <> 0 Then

                    Scadenze.Items.Add(CalcolaData(DataPartenza, NumeroRata, NumeroRate.Text, GiorniPrimaRata, GiorniRipresa, MesiTraRateCarica,
                        MesiDaPrimaRata, DecorrenzaPrima, GiorniDaFineMese) & "...€ " & FormatNumber(ImportoScadenza, g_DecimaliPrezzo))

                Else

                    Scadenze.Items.Add(CalcolaData(DataPartenza, NumeroRata, NumeroRate.Text, GiorniPrimaRata, GiorniRipresa, MesiTraRateCarica,
                        MesiDaPrimaRata, DecorrenzaPrima, GiorniDaFineMese))

                End If

            Next

        End If

        ' The August/December pass works on the finished list, so it must come after every entry
        ' has been added.
        If RateDiAgosto.Text <> "" Or RateDiDicembre.Text <> "" Then

            CalcolaAgostoDicembre()

        End If

    End Sub

    ''' <summary>
    ''' Computes the due date of installment NumeroRata. It first shifts the document date by the
    ''' months and days to the first installment. Later installments then add (n-1) times the months
    ''' and days between installments, and the result is finally snapped to the chosen start rule.
    ''' </summary>
    Public Function CalcolaData(ByVal DataDoc, ByVal NumeroRata, ByVal pagNumeroRate, ByVal pagGiorniDaPrimaRata, ByVal pagGiorniTraRate,
                                ByVal pagMesiTraRate, ByVal pagMesiDaPrimaRata, ByVal pagDecorrenzaRate, ByVal pagGiorniDaFineMese) As Date

        Dim Data As Date
        Dim DataDocumento As Date
        Dim Giorno As String
        Dim Mese As String
        Dim Anno As String
        Dim G1 As Integer

        DataDocumento = DataDoc
        Data = DataDoc

        Giorno = DateValue(Data).Day
        G1 = 0

        Mese = DateValue(Data).Month
        Anno = DateValue(Data).Year

        ' Adds the months, carries whole years into Anno and brings the month back into 1..12,
        ' e.g. November + 3 gives February of the next year.
        Mese = Mese + Val(pagMesiDaPrimaRata)
        Anno = Anno + Int((Mese - 1) / 12)
        If Len(Anno) < 2 Then Anno = "0" & Anno
        Mese = Mese - Int((Mese - 1) / 12) * 12

        ' Clamps the day to the target month's length and keeps the lost days in G1, e.g. 31
        ' January + 1 month gives 28 February with G1 = 3 in a non-leap year.
        If Giorno > GiorniMese(Mese, Anno) Then

            If G1 = 0 Then G1 = Giorno - GiorniMese(Mese, Anno)
            Giorno = GiorniMese(Mese, Anno)

        End If

        ' The date text is built day first, so DateValue must parse it with a day-month-year
        ' culture.
        Data = DateValue(Giorno & " / " & Mese & " / " & Anno).AddDays(Val(pagGiorniDaPrimaRata))

        If Val(NumeroRata) > 1 Then

            Giorno = DateValue(Data).Day
            Mese = DateValue(Data).Month
            Anno = DateValue(Data).Year

            ' Later installments count from the first due date, not from the previous installment,
            ' so the clamping errors don't add up.
            Mese = Mese + Val(pagMesiTraRate) * (Val(NumeroRata) - 1)
            Anno = Anno + Int((Mese - 1) / 12)
            If Len(Anno) < 2 Then Anno = "0" & Anno
            Mese = Mese - Int((Mese - 1) / 12) * 12
            ' Puts back the days lost in the first clamp, e.g. 28 February with G1 = 3 gives 31
            ' March for the second monthly installment.
            Giorno = Giorno + G1

            If Giorno > GiorniMese(Mese, Anno) Then

                If G1 = 0 Then G1 = Giorno - GiorniMese(Mese, Anno)
                Giorno = GiorniMese(Mese, Anno)

            End If

            Data = DateValue(Giorno & " / " & Mese & " / " & Anno).AddDays(Val(pagGiorniTraRate) * (Val(NumeroRata) - 1))

        End If

        Giorno = DateValue(Data).Day
        Mese = DateValue(Data).Month
        Anno = DateValue(Data).Year

        ' Start rules other than the two listed leave the computed date unchanged.
        Select Case pagDecorrenzaRate

            Case "Fine mese data fattura"

                Giorno = GiorniMese(Mese, Anno)

            Case "Fine mese data fattura + giorni"

                ' A value from 1 to 28 moves the date to that day of the following month (December
                ' rolls to January of the next year), e.g. 15 March + 10 gives 10 April. Other
                ' values fall back to the end of the month, and the 28 limit keeps the day valid
                ' in every month.
                If Val(pagGiorniDaFineMese) > 0 And Val(pagGiorniDaFineMese) < 29 Then
                    Giorno = (Val(pagGiorniDaFineMese))

                    If Mese < 12 Then
                        Mese += 1
                    Else
                        Mese = 1
                        Anno += 1
                    End If

                Else
                    Giorno = GiorniMese(Mese, Anno)
                End If

        End Select

        CalcolaData = DateValue(Giorno & " / " & Mese & " / " & Anno)

    End Function

    ''' <summary>
    ''' Moves entries that fall in August or December according to the two option fields. When an
    ''' installment is skipped, every later entry moves by the same step so that the spacing between
    ''' installments is kept.
    ''' </summary>
    Public Sub CalcolaAgostoDicembre()

        Dim ComplemetoData As String
        Dim DataScadenza As Date
        Dim i As Integer

        ' Both flags are reset on each run, so a skip from an earlier preview never shifts this
        ' one.
        RataAgostoSaltata = False
        RataDicembreSaltata = False
        ComplemetoData = ""

        For i = 0 To Scadenze.Items.Count - 1

            ' Assumes the first 10 characters of each entry hold the date; everything from
            ' position 11 on (the amount text) is kept and added back after the new date.
            If IsDateCris(Mid(Scadenze.Items(i), 1, 10)) = True Then

                DataScadenza = Mid(Scadenze.Items(i), 1, 10)
                ComplemetoData = Mid(Scadenze.Items(i), 11, Len(Scadenze.Items(i)))

                If Month(DataScadenza) = 8 Then

                    Select Case RateDiAgosto.Text

                        ' Skipping moves the entry by the months between installments, e.g.
                        ' monthly July, August, September becomes July, September, October; with 0
                        ' months the entry stays in August.
                        Case "Salta"

                            RataAgostoSaltata = True
                            Scadenze.Items(i) = DateAdd(DateInterval.Month, Val(MesiTraRate.Text), DataScadenza) & ComplemetoData

                        Case "Posticipa a settembre"

                            Scadenze.Items(i) = DateAdd(DateInterval.Month, 1, DataScadenza) & ComplemetoData

                        Case "Posticipa di"

                            Scadenze.Items(i) = DateAdd(DateInterval.Day, Val(GiorniPosticipaAgosto.Text), DataScadenza) & ComplemetoData

                    End Select

                Else

                    ' Every entry after a skipped August one moves by the same number of months.
                    If RataAgostoSaltata = True Then

                        Scadenze.Items(i) = DateAdd(DateInterval.Month, Val(MesiTraRate.Text), DataScadenza) & ComplemetoData

                    End If

                End If

            End If

        Next

        ' The December pass reads the list after the August changes, so an entry pushed into
        ' December by the first pass is then handled by the December rule.
        For i = 0 To Scadenze.Items.Count - 1

            If IsDateCris(Mid(Scadenze.Items(i), 1, 10)) = True Then

                DataScadenza = Mid(Scadenze.Items(i), 1, 10)
                ComplemetoData = Mid(Scadenze.Items(i), 11, Len(Scadenze.Items(i)))

                If Month(DataScadenza) = 12 Then

                    Select Case RateDiDicembre.Text

                        Case "Salta"

                            RataDicembreSaltata = True
                            Scadenze.Items(i) = DateAdd(DateInterval.Month, Val(MesiTraRate.Text), DataScadenza) & ComplemetoData

                        Case "Posticipa a gennaio"

                            Scadenze.Items(i) = DateAdd(DateInterval.Month, 1, DataScadenza) & ComplemetoData

                        Case "Posticipa di"

                            Scadenze.Items(i) = DateAdd(DateInterval.Day, Val(GiorniPosticipaDicembre.Text), DataScadenza) & ComplemetoData

                    End Select

                Else

                    If RataDicembreSaltata = True Then

                        Scadenze.Items(i) = DateAdd(DateInterval.Month, Val(MesiTraRate.Text), DataScadenza) & ComplemetoData

                    End If

                End If

            End If

        Next

    End Sub

    Private Sub CalcolaEsempio_Click(sender As Object, e As System.EventArgs) Handles CalcolaEsempio.Click

        CalcolaScadenze()

    End Sub

    ''' <summary>
    ''' "TOTALE" in grey acts as a placeholder; it is removed on entry so that typing starts from an
    ''' empty black field.
    ''' </summary>
    Private Sub TotaleImportoTXT_GotFocus(sender As Object, e As System.EventArgs) Handles TotaleImportoTXT.GotFocus

        If TotaleImportoTXT.Text = "TOTALE" Then
            TotaleImportoTXT.Text = ""
            TotaleImportoTXT.ForeColor = Color.Black
        End If

    End Sub

    Private Sub TotaleImportoTXT_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TotaleImportoTXT.KeyPress

        Dim Carattere As Short

        Carattere = Asc(e.KeyChar)

        ' Character code 46 is the period; it is entered as a comma.
        If Carattere = 46 Then e.KeyChar = ","

    End Sub

    Private Sub TotaleImportoTXT_LostFocus(sender As Object, e As System.EventArgs) Handles TotaleImportoTXT.LostFocus

        ' A nonzero value is rounded to the price decimals, and anything that converts to 0 brings
        ' the grey placeholder back.
        If ConvertiInNumero(TotaleImportoTXT.Text) <> 0 Then
            TotaleImportoTXT.Text = FormatNumber(ConvertiInNumero(TotaleImportoTXT.Text), g_DecimaliPrezzo)
        Else
            TotaleImportoTXT.Text = "TOTALE"
            TotaleImportoTXT.ForeColor = Color.DarkGray
        End If

    End Sub

    ''' <summary>
    ''' Uses the same placeholder scheme as the total field, with "IMPONIBILE" as its text.
    ''' </summary>
    Private Sub ImponibileTXT_GotFocus(sender As Object, e As System.EventArgs) Handles ImponibileTXT.GotFocus

        If ImponibileTXT.Text = "IMPONIBILE" Then
            ImponibileTXT.Text = ""
            ImponibileTXT.ForeColor = Color.Black
        End If

    End Sub

    Private Sub ImponibileTXT_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ImponibileTXT.KeyPress

        Dim Carattere As Short

        Carattere = Asc(e.KeyChar)

        If Carattere = 46 Then e.KeyChar = ","

    End Sub

    Private Sub ImponibileTXT_LostFocus(sender As Object, e As System.EventArgs) Handles ImponibileTXT.LostFocus

        If ConvertiInNumero(ImponibileTXT.Text) <> 0 Then
            ImponibileTXT.Text = FormatNumber(ConvertiInNumero(ImponibileTXT.Text), g_DecimaliPrezzo)
        Else
            ImponibileTXT.Text = "IMPONIBILE"
            ImponibileTXT.ForeColor = Color.DarkGray
        End If

    End Sub

    ''' <summary>
    ''' Returns True when at least one row of TabellaDocumenti has the given payment code. Only
    ''' whether rows exist is checked, not how many.
    ''' </summary>
    Public Function CreatiDocumentiConTipoPagamento(ByVal CodicePagamento As String) As Boolean

        Dim Cmd As New MySqlCommand
        Dim Rs As MySqlDataReader

        CreatiDocumentiConTipoPagamento = False

        g_Comando = "Select Indice FROM TabellaDocumenti WHERE CodicePagamento = @CodicePagamento "

        Cmd.CommandText = g_Comando
        ' The code is passed as a query parameter, never joined into the SQL text.
        Cmd.Parameters.AddWithValue("@CodicePagamento", CodicePagamento)
        ' Runs on the shared ConnessioneDB, which must already be open for ExecuteReader.
        Cmd.Connection = ConnessioneDB
        Rs = Cmd.ExecuteReader

        If Rs.HasRows Then
            CreatiDocumentiConTipoPagamento = True
        End If

        ' The reader is closed before returning so that the shared connection can run its next
        ' command.
        Rs.Close()

    End Function

    Private Sub TipoBonificoBancario_CheckedChanged(sender As Object, e As System.EventArgs) Handles TipoBonificoBancario.CheckedChanged

    End Sub

    ''' <summary>
    ''' Clicking one payment type clears the other, so the two checkboxes act as a pair that
    ''' excludes each other.
    ''' </summary>
    Private Sub TipoBonificoBancario_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TipoBonificoBancario.MouseUp

        TipoRiba.Checked = False

    End Sub

    Private Sub TipoRiba_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TipoRiba.MouseUp

        TipoBonificoBancario.Checked = False

    End Sub

    ''' <summary>
    ''' The label covers the empty field as a placeholder; clicking it hides the label and moves
    ''' focus into the box.
    ''' </summary>
    Private Sub LabelDescrizioneSpeseIncasso_Click(sender As Object, e As System.EventArgs) Handles LabelDescrizioneSpeseIncasso.Click
        LabelDescrizioneSpeseIncasso.Visible = False
        DescrizioneSpeseIncasso.Focus()
    End Sub
    Private Sub DescrizioneSpeseIncasso_GotFocus(sender As Object, e As System.EventArgs) Handles DescrizioneSpeseIncasso.GotFocus

        LabelDescrizioneSpeseIncasso.Visible = False

        If DescrizioneSpeseIncasso.Text <> "" Then
            DescrizioneSpeseIncasso.SelectAll()
        End If

    End Sub

    Private Sub DescrizioneSpeseIncasso_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles DescrizioneSpeseIncasso.KeyPress

        Dim Carattere As Short

        Carattere = Asc(e.KeyChar)

        ' Enter moves to the amount field; together with the amount field's own handler, this
        ' gives the order description, amount, VAT code.
        If Carattere = 13 Then
            e.Handled = True
            ImportoSpeseIncasso.Focus()
        End If

        ' This line overrides the assignment above and marks only Enter as handled, so the Enter
        ' key press is swallowed while other keys are typed normally.
        e.Handled = (Convert.ToInt32(e.KeyChar) = Keys.Enter)

    End Sub

    Private Sub DescrizioneSpeseIncasso_LostFocus(sender As Object, e As System.EventArgs) Handles DescrizioneSpeseIncasso.LostFocus

        If DescrizioneSpeseIncasso.Text = "" Then
            LabelDescrizioneSpeseIncasso.Visible = True
        Else
            LabelDescrizioneSpeseIncasso.Visible = False
        End If

    End Sub

    Private Sub DescrizioneSpeseIncasso_TextChanged(sender As Object, e As System.EventArgs) Handles DescrizioneSpeseIncasso.TextChanged

        ' Shows the placeholder again when the text is emptied while the box has no focus, as
        ' happens after the reset button.
        If DescrizioneSpeseIncasso.Text = "" And DescrizioneSpeseIncasso.Focused = False Then
            LabelDescrizioneSpeseIncasso.Visible = True
        Else
            LabelDescrizioneSpeseIncasso.Visible = False
        End If

    End Sub

    Private Sub LabelImportoSpeseIncasso_Click(sender As Object, e As System.EventArgs) Handles LabelImportoSpeseIncasso.Click
        LabelImportoSpeseIncasso.Visible = False
        ImportoSpeseIncasso.Focus()
    End Sub

    Private Sub ImportoSpeseIncasso_GotFocus(sender As Object, e As System.EventArgs) Handles ImportoSpeseIncasso.GotFocus

        LabelImportoSpeseIncasso.Visible = False

        If ImportoSpeseIncasso.Text <> "" Then
            ImportoSpeseIncasso.SelectAll()
        End If

    End Sub

    Private Sub ImportoSpeseIncasso_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ImportoSpeseIncasso.KeyPress

        Dim Carattere As Short

        Carattere = Asc(e.KeyChar)

        ' A period is entered as a comma, and Enter then moves focus on to the VAT code field.
        If Carattere = 46 Then e.KeyChar = ","

        If Carattere = 13 Then
            e.Handled = True
            CodiceIvaSpeseIncasso.Focus()
        End If

        e.Handled = (Convert.ToInt32(e.KeyChar) = Keys.Enter)

    End Sub

    Private Sub ImportoSpeseIncasso_LostFocus(sender As Object, e As System.EventArgs) Handles ImportoSpeseIncasso.LostFocus

        If ConvertiInNumero(ImportoSpeseIncasso.Text) <> 0 Then
            ' Fees are rounded to the currency decimals, not the price decimals; a zero value
            ' clears the field and shows the placeholder again.
            ImportoSpeseIncasso.Text = FormatNumber(ConvertiInNumero(ImportoSpeseIncasso.Text), g_DecimaliValuta)
            LabelImportoSpeseIncasso.Visible = False
        Else
            ImportoSpeseIncasso.Text = ""
            LabelImportoSpeseIncasso.Visible = True
        End If

        ColoraSpeseIncasso()

    End Sub

    Private Sub ImportoSpeseIncasso_TextChanged(sender As Object, e As System.EventArgs) Handles ImportoSpeseIncasso.TextChanged

        If ImportoSpeseIncasso.Text = "" And ImportoSpeseIncasso.Focused = False Then
            LabelImportoSpeseIncasso.Visible = True
        Else
            LabelImportoSpeseIncasso.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The cleared fields have no focus, so their TextChanged handlers bring the three placeholder
    ''' labels back.
    ''' </summary>
    Private Sub ResetCampiSpeseIncasso_Click(sender As Object, e As System.EventArgs) Handles ResetCampiSpeseIncasso.Click

        DescrizioneSpeseIncasso.Text = ""
        ImportoSpeseIncasso.Text = ""
        CodiceIvaSpeseIncasso.Text = ""

    End Sub

    Private Sub LabelCodiceIvaSpeseIncasso_Click(sender As Object, e As System.EventArgs) Handles LabelCodiceIvaSpeseIncasso.Click
        LabelCodiceIvaSpeseIncasso.Visible = False
        CodiceIvaSpeseIncasso.Focus()
    End Sub

    Private Sub CodiceIvaSpeseIncasso_GotFocus(sender As Object, e As System.EventArgs) Handles CodiceIvaSpeseIncasso.GotFocus

        LabelCodiceIvaSpeseIncasso.Visible = False

        If CodiceIvaSpeseIncasso.Text <> "" Then
            CodiceIvaSpeseIncasso.SelectAll()
        End If

    End Sub

    Private Sub CodiceIvaSpeseIncasso_LostFocus(sender As Object, e As System.EventArgs) Handles CodiceIvaSpeseIncasso.LostFocus

        If CodiceIvaSpeseIncasso.Text = "" Then
            LabelCodiceIvaSpeseIncasso.Visible = True
        Else
            LabelCodiceIvaSpeseIncasso.Visible = False
        End If

        ColoraSpeseIncasso()

    End Sub

    ''' <summary>
    ''' Uses the same placeholder rule as the other two fee fields.
    ''' </summary>
    Private Sub CodiceIvaSpeseIncasso_TextChanged(sender As Object, e As System.EventArgs) Handles CodiceIvaSpeseIncasso.TextChanged

        If CodiceIvaSpeseIncasso.Text = "" And CodiceIvaSpeseIncasso.Focused = False Then
            LabelCodiceIvaSpeseIncasso.Visible = True
        Else
            LabelCodiceIvaSpeseIncasso.Visible = False
        End If

    End Sub

End Class
