''' <summary>
''' Runs the checkout step of a counter sale: the operator keys in the amount received, can apply a
''' percentage discount or a fixed rebate, picks payment methods, and sees the change. The Confirm
''' button is enabled only while the change is not negative. Totale, Importo, Sconto and Abbuono all
''' feed CalcolaResto through their TextChanged events, with TotaleIniziale, taken from F_Banco on
''' Load, as the fixed base. Confirming copies the choices into shared g_ variables and saved
''' settings. It then closes the form or, when a receipt is involved, opens F_Banco_MF modally and
''' closes once g_EmessoScontrino is set.
''' </summary>
Public Class F_Banco_SubTotale

    ''' <summary>
    ''' Total read from F_Banco on Load. Every discount and rebate is computed from it, so repeated
    ''' recalculation never compounds on an already reduced Totale.
    ''' </summary>
    Private TotaleIniziale As Double

    ''' <summary>
    ''' Moves focus to Importo and puts the caret after its last character, so typed digits append
    ''' to the amount. Many GotFocus handlers call this to send focus straight back here.
    ''' </summary>
    Public Sub ImpostaCursoreImporto()
        Importo.Focus()
        Importo.SelectionStart = Len(Importo.Text)
    End Sub

    ''' <summary>
    ''' Refills the Pagamento list from the TabellaPagamenti table in DataSetGenericoDiAppoggio,
    ''' first clearing the current choice and its code. Errors such as a missing table are skipped
    ''' by On Error Resume Next.
    ''' </summary>
    Public Sub CaricaPagamenti()
        On Error Resume Next

        Dim Indice As Integer

        Pagamento.Text = ""
        Pagamento.Items.Clear()
        CodicePagamento.Text = ""


        ' A blank first entry lets the operator choose no payment method; the table rows follow in
        ' their stored order.
        Pagamento.Items.Add("")
        For Indice = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            Pagamento.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Descrizione"))
        Next


        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Finds the row whose Descrizione equals the chosen Pagamento text, ignoring case, and copies
    ''' its Codice, stopping at the first match. When no row matches, CodicePagamento keeps the text
    ''' it already had.
    ''' </summary>
    Public Sub CaricaCodicePagamento()
        On Error Resume Next

        Dim Indice As Integer

        For Indice = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Descrizione")) = UCase(ConvertiInStringa(Pagamento.Text)) Then
                CodicePagamento.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(Indice).Item("Codice")
                Exit For
            End If
        Next


        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Runs each time the form regains activation, including when the modal F_Banco_MF closes. Once
    ''' a receipt has been issued in receipt-plus-document mode, the in-progress group is laid over
    ''' the receipt payment group.
    ''' </summary>
    Private Sub F_Banco_SubTotale_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated

        If g_EmessoScontrino And F_Banco.ScontrinoPiuDocumento.Checked Then
            GroupBoxCreazioneDocumentoInCorso.Location = GroupBoxPagamentoScontrino.Location
            GroupBoxCreazioneDocumentoInCorso.Visible = True
        Else
            GroupBoxCreazioneDocumentoInCorso.Visible = False
        End If
        ' Forces an immediate repaint so the group change shows before any further work runs.
        Refresh()
    End Sub

    ''' <summary>
    ''' Clearing on close means that the next time this form is shown it does not start with the
    ''' previous sale's values.
    ''' </summary>
    Private Sub F_Banco_SubTotale_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        PulisciCampi()
    End Sub

    ''' <summary>
    ''' Because Importo, Totale, Sconto and Abbuono each trigger CalcolaResto on change, Totale and
    ''' Resto can be refilled from TotaleIniziale while these lines run.
    ''' </summary>
    Public Sub PulisciCampi()
        Importo.Text = ""
        Resto.Text = ""
        Totale.Text = ""
        Pagamento.Text = ""
        CodicePagamento.Text = ""
        Sconto.Text = ""
        Abbuono.Text = ""
        PartitaIvaCodiceFiscale.Text = ""
        CodiceLotteria.Text = ""
    End Sub

    ''' <summary>
    ''' Prepares the form for one sale. It fills the receipt payment list for the configured device,
    ''' proposes the customer's tax code and takes the total from F_Banco. It then enables the
    ''' payment groups that match the sale mode and restores the last used payment choices.
    ''' </summary>
    Private Sub F_Banco_SubTotale_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If g_IconaFormImposta Then Me.Icon = g_IconaForm

        Dim ToolTipSconto As New ToolTip
        ToolTipSconto.SetToolTip(InserisciScontoAbbuono, "Inserisci Sconto / Abbuono")

        PulisciCampi()

        PagamentoScontrino.Items.Clear()

        ' The receipt payment choices depend on the communication method text selected in F_Banco;
        ' for any other method the list stays empty.
        Select Case F_Banco.MetodoDiComunicazione.Text

            Case "Seriale (Xon / Xoff)", "TCP / IP (Xon / Xoff)"

                PagamentoScontrino.Items.Add("")
                PagamentoScontrino.Items.Add("CONTANTI")
                PagamentoScontrino.Items.Add("ASSEGNO")
                PagamentoScontrino.Items.Add("CARTA ELETTRONICA")
                PagamentoScontrino.Items.Add("PAGAMENTO GENERICO")
                PagamentoScontrino.Items.Add("BUONO PASTO")
                PagamentoScontrino.Items.Add("SOSPENSIONE")
                PagamentoScontrino.Items.Add("CREDITO")

            ' For this device the list comes from four numbered type and description pairs in the
            ' cash register configuration file, section ParametriEpson.
            Case "EPSON FP 81II RT"

                'EPSON
                Dim RFCTIPOPAG1 As String
                Dim RFCTIPOPAG2 As String
                Dim RFCTIPOPAG3 As String
                Dim RFCTIPOPAG4 As String

                Dim RFCDESCTIPO1 As String
                Dim RFCDESCTIPO2 As String
                Dim RFCDESCTIPO3 As String
                Dim RFCDESCTIPO4 As String

                'EPSON
                RFCTIPOPAG1 = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento1", "", False)
                RFCDESCTIPO1 = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento1", "", False)
                RFCTIPOPAG2 = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento2", "", False)
                RFCDESCTIPO2 = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento2", "", False)
                RFCTIPOPAG3 = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento3", "", False)
                RFCDESCTIPO3 = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento3", "", False)
                RFCTIPOPAG4 = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento4", "", False)
                RFCDESCTIPO4 = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento4", "", False)

                ' A pair is offered only when both its type and its description are non-empty, so
                ' a slot with just one of them filled is skipped.
                PagamentoScontrino.Items.Add("")
                If RFCTIPOPAG1 <> "" And RFCDESCTIPO1 <> "" Then PagamentoScontrino.Items.Add(RFCDESCTIPO1)
                If RFCTIPOPAG2 <> "" And RFCDESCTIPO2 <> "" Then PagamentoScontrino.Items.Add(RFCDESCTIPO2)
                If RFCTIPOPAG3 <> "" And RFCDESCTIPO3 <> "" Then PagamentoScontrino.Items.Add(RFCDESCTIPO3)
                If RFCTIPOPAG4 <> "" And RFCDESCTIPO4 <> "" Then PagamentoScontrino.Items.Add(RFCDESCTIPO4)


            Case Else

        End Select


        Dim RFCCF As String
        Dim RFCPIVA As String

        RFCPIVA = ""
        RFCCF = ""

        ' With a customer selected, the fiscal code wins over the VAT number: when both are
        ' present, the second assignment overwrites the first.
        If g_CodiceClienteSelezionatoBanco <> "" Then

            RFCPIVA = g_BancoPartitaIvaAnagrafica
            RFCCF = g_BancoCodiceFiscaleAnagrafica

            If RFCPIVA <> "" Then PartitaIvaCodiceFiscale.Text = RFCPIVA
            If RFCCF <> "" Then PartitaIvaCodiceFiscale.Text = RFCCF

        Else

            PartitaIvaCodiceFiscale.Text = ""

        End If

        ' The discount panel starts hidden, so the keypad targets Importo.
        GroupBoxInserisciScontoAbbuono.Visible = False

        ' TotaleIniziale must be set before Totale.Text, because writing Totale fires
        ' CalcolaResto, which reads TotaleIniziale.
        TotaleIniziale = ConvertiInNumero(F_Banco.TotaleScontrino.Text)
        Totale.Text = F_Banco.TotaleScontrino.Text

        GroupBoxCreazioneDocumentoInCorso.Visible = False

        ' The three mode checkboxes of F_Banco decide which payment groups are usable; the
        ' document payment list is loaded only in the modes that produce a document.
        If F_Banco.SoloScontrino.Checked Then
            GroupBoxPagamento.Enabled = False
            GroupBoxPagamentoScontrino.Enabled = True
        End If

        If F_Banco.SoloDocumento.Checked Then
            GroupBoxPagamentoScontrino.Enabled = False
            GroupBoxPagamento.Enabled = True
            CaricaPagamenti()
        End If

        If F_Banco.ScontrinoPiuDocumento.Checked Then
            GroupBoxPagamento.Enabled = True
            GroupBoxPagamentoScontrino.Enabled = True
            CaricaPagamenti()
        End If


        CaricaCodiceIvaComando()
        On Error Resume Next
        ' Restores the payment choices saved by Cassa_Click on the last confirmed sale; errors
        ' while reading or applying them are skipped.
        Pagamento.Text = LeggiVarString("F_Banco_SubTotale_Pagamento")
        PagamentoScontrino.Text = LeggiVarString("F_Banco_SubTotale_PagamentoScontrino")
        On Error GoTo 0

        ' With no saved receipt payment, PAGAMENTO GENERICO is proposed.
        If PagamentoScontrino.Text = "" Then PagamentoScontrino.Text = "PAGAMENTO GENERICO"

        ' Pre-filling Importo with the total text makes the received amount equal the total.
        ' SelectAll lets the first typed digit replace the proposal.
        If g_ProponiImportoRicevuto Then
            Importo.Text = Totale.Text
            Importo.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Adds a blank entry and every Codice of TabellaIVA to CodiceIva, then selects the default. If
    ''' several rows have Predefinita equal to "1", the last one wins. The list is not cleared
    ''' first.
    ''' </summary>
    Public Sub CaricaCodiceIvaComando()

        On Error Resume Next


        Dim Indice As Integer
        Dim IVAComandoDefault As String = ""

        CodiceIva.Items.Add("")

        For Indice = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
            CodiceIva.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(Indice).Item("Codice"))
            If DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(Indice).Item("Predefinita") = "1" Then
                IVAComandoDefault = DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(Indice).Item("Codice")
            End If
        Next

        If IVAComandoDefault <> "" Then CodiceIva.Text = IVAComandoDefault

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Cancels payment: the shared payment values are emptied and g_ScontrinoPagato is left False,
    ''' so code reading them after the form closes sees no payment.
    ''' </summary>
    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        ImpostaCursoreImporto()
        g_CodicePagamentoBanco = ""
        g_PagamentoBanco = ""
        g_ScontrinoPagato = False
        Close()
    End Sub

    ''' <summary>
    ''' Recomputes Totale from TotaleIniziale, then Resto as Importo minus Totale, both formatted
    ''' with g_DecimaliValuta decimals and a euro sign. Sconto is a percentage: a base of 50 with
    ''' Sconto 10 gives 50 - 0.5 * 10 = 45. Abbuono is a fixed amount: 50 with Abbuono 3 gives 47.
    ''' If both were non-zero, the rebate line runs second and its result stands.
    ''' </summary>
    Public Sub CalcolaResto()

        If ConvertiInNumero(Sconto.Text) <> 0 Or ConvertiInNumero(Abbuono.Text) <> 0 Then

            If ConvertiInNumero(Sconto.Text) <> 0 Then Totale.Text = FormatNumber(TotaleIniziale - (TotaleIniziale / 100) * ConvertiInNumero(Sconto.Text), g_DecimaliValuta) + " €"
            If ConvertiInNumero(Abbuono.Text) <> 0 Then Totale.Text = FormatNumber(TotaleIniziale - ConvertiInNumero(Abbuono.Text), g_DecimaliValuta) + " €"

        Else

            Totale.Text = FormatNumber(TotaleIniziale, g_DecimaliValuta) + " €"

        End If

        ' Example: Importo 50 against Totale 45 gives Resto 5, shown in green. Importo 40 gives
        ' -5, shown in red, and Resto_TextChanged then disables Cassa.
        Resto.Text = FormatNumber(ConvertiInNumero(Importo.Text) - ConvertiInNumero(Totale.Text), g_DecimaliValuta) + " €"

        If ConvertiInNumero(Resto.Text) >= 0 Then
            Resto.ForeColor = Color.Green
        Else
            Resto.ForeColor = Color.Red
        End If

    End Sub

    Private Sub Totale_GotFocus(sender As System.Object, e As System.EventArgs) Handles Totale.GotFocus
        ImpostaCursoreImporto()
    End Sub

    ''' <summary>
    ''' Totale is written by Load and by CalcolaResto itself, so this handler recomputes Resto from
    ''' whatever total is now shown.
    ''' </summary>
    Private Sub Totale_TextChanged(sender As System.Object, e As System.EventArgs) Handles Totale.TextChanged
        CalcolaResto()
    End Sub

    ''' <summary>
    ''' Delete clears the targeted field through CL_Click. Keys with a code below the digit row are
    ''' flagged as handled, except Back and FinalMode; digits, letters and higher codes pass.
    ''' </summary>
    Private Sub Importo_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Importo.KeyDown

        If e.KeyCode = Keys.Delete Then
            CL_Click("", AcceptButton)
        End If

        If e.KeyCode < Keys.D0 And e.KeyCode <> Keys.FinalMode And e.KeyCode <> Keys.Back Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub Importo_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Importo.KeyPress

        ' KeyChar is read as a character code: 13 is Enter, 27 is Escape, 44 is a comma and 46 is
        ' a point.
        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))

        ' Enter confirms through Cassa_Click only while Cassa is enabled, that is, while the
        ' change is not negative; otherwise it beeps.
        If KeyAscii = 13 Then
            If Cassa.Enabled Then
                Cassa_Click("", AcceptButton)
            Else
                Beep()
            End If
        End If

        If KeyAscii = 27 Then
            Close()
        End If

        If KeyAscii = 46 Or KeyAscii = 44 Then 'Inserimento separatore in posizione corrente
            ' A point or a comma becomes a comma, matching what TastoVirgola appends. The swap is
            ' made only while Importo has no comma yet.
            If Not (VirgolaGiaInserita("Importo")) Then
                e.KeyChar = CChar(",")
            End If
        End If

        ' Marking Enter as handled keeps the carriage return out of the text box after it has
        ' triggered the confirmation.
        e.Handled = Convert.ToInt32(e.KeyChar) = 13 'Mette True o False a Handled
    End Sub

    Private Sub Importo_TextChanged(sender As System.Object, e As System.EventArgs) Handles Importo.TextChanged
        CalcolaResto()
    End Sub

    Private Sub Resto_GotFocus(sender As System.Object, e As System.EventArgs) Handles Resto.GotFocus
        ImpostaCursoreImporto()
    End Sub

    ''' <summary>
    ''' Cassa is usable only when the change is zero or positive, so a sale cannot be confirmed with
    ''' less money received than the total.
    ''' </summary>
    Private Sub Resto_TextChanged(sender As System.Object, e As System.EventArgs) Handles Resto.TextChanged

        If ConvertiInNumero(Resto.Text) >= 0 Then
            Cassa.Enabled = True
        Else
            Cassa.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the field the keypad currently targets. While the discount panel is open, that is
    ''' Sconto or Abbuono depending on AbilitaSconto; otherwise it is Importo.
    ''' </summary>
    Private Sub CL_Click(sender As System.Object, e As System.EventArgs) Handles CL.Click

        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                Sconto.Text = ""
            Else
                Abbuono.Text = ""
            End If
        Else
            Importo.Text = ""
            ImpostaCursoreImporto()
        End If

    End Sub

    ''' <summary>
    ''' Removes the last character of the targeted field. An empty field is skipped, since Mid with
    ''' a length of -1 would raise an error.
    ''' </summary>
    Private Sub BackSpace_Click(sender As System.Object, e As System.EventArgs) Handles BackSpace.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Sconto.Text <> "" Then Sconto.Text = Mid(Sconto.Text, 1, Len(Sconto.Text) - 1)
            Else
                If Abbuono.Text <> "" Then Abbuono.Text = Mid(Abbuono.Text, 1, Len(Abbuono.Text) - 1)
            End If
        Else
            If Importo.Text <> "" Then Importo.Text = Mid(Importo.Text, 1, Len(Importo.Text) - 1)
            ImpostaCursoreImporto()
        End If
    End Sub

    ''' <summary>
    ''' Each digit button appends its digit to the field chosen as in CL_Click, and does nothing
    ''' once that field holds MaxLength characters. Only the Importo path returns focus to Importo.
    ''' Tasto1 to Tasto9 below follow the same pattern.
    ''' </summary>
    Private Sub Tasto0_Click(sender As System.Object, e As System.EventArgs) Handles Tasto0.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & "0"
            Else
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & "0"
            End If
        Else
            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & "0"
            ImpostaCursoreImporto()
        End If
    End Sub

    Private Sub Tasto1_Click(sender As System.Object, e As System.EventArgs) Handles Tasto1.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & "1"
            Else
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & "1"
            End If
        Else
            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & "1"
            ImpostaCursoreImporto()
        End If
    End Sub

    Private Sub Tasto2_Click(sender As System.Object, e As System.EventArgs) Handles Tasto2.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & "2"
            Else
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & "2"
            End If
        Else
            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & "2"
            ImpostaCursoreImporto()
        End If
    End Sub

    Private Sub Tasto3_Click(sender As System.Object, e As System.EventArgs) Handles Tasto3.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & "3"
            Else
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & "3"
            End If
        Else
            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & "3"
            ImpostaCursoreImporto()
        End If
    End Sub

    Private Sub Tasto4_Click(sender As System.Object, e As System.EventArgs) Handles Tasto4.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & "4"
            Else
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & "4"
            End If
        Else
            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & "4"
            ImpostaCursoreImporto()
        End If
    End Sub

    Private Sub Tasto5_Click(sender As System.Object, e As System.EventArgs) Handles Tasto5.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & "5"
            Else
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & "5"
            End If
        Else
            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & "5"
            ImpostaCursoreImporto()
        End If
    End Sub

    Private Sub Tasto6_Click(sender As System.Object, e As System.EventArgs) Handles Tasto6.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & "6"
            Else
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & "6"
            End If
        Else
            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & "6"
            ImpostaCursoreImporto()
        End If
    End Sub

    Private Sub Tasto7_Click(sender As System.Object, e As System.EventArgs) Handles Tasto7.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & "7"
            Else
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & "7"
            End If
        Else
            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & "7"
            ImpostaCursoreImporto()
        End If
    End Sub

    Private Sub Tasto8_Click(sender As System.Object, e As System.EventArgs) Handles Tasto8.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & "8"
            Else
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & "8"
            End If
        Else
            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & "8"
            ImpostaCursoreImporto()
        End If
    End Sub

    Private Sub Tasto9_Click(sender As System.Object, e As System.EventArgs) Handles Tasto9.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then
            If AbilitaSconto.Checked Then
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & "9"
            Else
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & "9"
            End If
        Else
            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & "9"
            ImpostaCursoreImporto()
        End If
    End Sub

    ''' <summary>
    ''' Appends a comma only when the field is not empty and has no comma yet, so a value cannot
    ''' start with a separator or hold two of them.
    ''' </summary>
    Private Sub TastoVirgola_Click(sender As System.Object, e As System.EventArgs) Handles TastoVirgola.Click
        If GroupBoxInserisciScontoAbbuono.Visible Then

            If AbilitaSconto.Checked Then

                If VirgolaGiaInserita("Sconto") Or Sconto.Text = "" Then Exit Sub
                If Len(Sconto.Text) < Sconto.MaxLength Then Sconto.Text = Sconto.Text & ","

            Else

                If VirgolaGiaInserita("Abbuono") Or Abbuono.Text = "" Then Exit Sub
                If Len(Abbuono.Text) < Abbuono.MaxLength Then Abbuono.Text = Abbuono.Text & ","

            End If

        Else

            If VirgolaGiaInserita("Importo") Or Importo.Text = "" Then
                ImpostaCursoreImporto()
                Exit Sub
            End If

            If Len(Importo.Text) < Importo.MaxLength Then Importo.Text = Importo.Text & ","
            ImpostaCursoreImporto()

        End If
    End Sub

    ''' <summary>
    ''' Reports whether the field named by Dove (Importo, Sconto or Abbuono) already holds a comma,
    ''' scanning its characters with 1-based Mid; any other name returns False.
    ''' </summary>
    Function VirgolaGiaInserita(Dove As String) As Boolean

        Dim i As Integer
        VirgolaGiaInserita = False
        If Dove = "Importo" Then
            For i = 1 To Len(Importo.Text)
                If Mid(Importo.Text, i, 1) = "," Then
                    VirgolaGiaInserita = True
                    Exit For
                End If
            Next
        End If
        If Dove = "Sconto" Then
            For i = 1 To Len(Sconto.Text)
                If Mid(Sconto.Text, i, 1) = "," Then
                    VirgolaGiaInserita = True
                    Exit For
                End If
            Next
        End If

        If Dove = "Abbuono" Then
            For i = 1 To Len(Abbuono.Text)
                If Mid(Abbuono.Text, i, 1) = "," Then
                    VirgolaGiaInserita = True
                    Exit For
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Choosing a document payment looks up its code, then returns focus to Importo so the amount
    ''' can be typed.
    ''' </summary>
    Private Sub Pagamento_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Pagamento.SelectedIndexChanged
        CaricaCodicePagamento()
        ImpostaCursoreImporto()
    End Sub

    ''' <summary>
    ''' Confirms the sale. It saves the payment choices for the next Load and publishes discount,
    ''' rebate, payment, VAT code, received amount and change through shared g_ variables. It also
    ''' marks the sale as paid.
    ''' </summary>
    Private Sub Cassa_Click(sender As System.Object, e As System.EventArgs) Handles Cassa.Click

        ScriviVarString("F_Banco_SubTotale_Pagamento", Pagamento.Text)
        ScriviVarString("F_Banco_SubTotale_PagamentoScontrino", PagamentoScontrino.Text)

        g_ScontoBanco = ConvertiInNumero(Sconto.Text)
        g_AbbuonoBanco = ConvertiInNumero(Abbuono.Text)
        g_CodicePagamentoBanco = CodicePagamento.Text
        g_PagamentoBanco = Pagamento.Text
        g_CodiceIvaScontoAbbuonoBanco = CodiceIva.Text
        g_ScontrinoPagato = True
        g_ImportoRicevuto = Importo.Text
        g_Resto = Resto.Text

        g_ChiChiamaConfigurazioniMF = "Cassa"

        ' In document-only mode the in-progress group replaces the receipt payment group and is
        ' painted at once, because the form closes right after with no receipt step.
        If F_Banco.SoloDocumento.Checked Then
            GroupBoxCreazioneDocumentoInCorso.Location = GroupBoxPagamentoScontrino.Location
            GroupBoxCreazioneDocumentoInCorso.Visible = True
        Else
            GroupBoxCreazioneDocumentoInCorso.Visible = False
        End If
        Refresh()


        ' When a receipt is part of the sale, F_Banco_MF runs modally and this method waits for
        ' it, then calls ActivatedDopoShowDialog with this form.
        If F_Banco.SoloScontrino.Checked Or F_Banco.ScontrinoPiuDocumento.Checked Then
            F_Banco_MF.ShowDialog()
            ActivatedDopoShowDialog(Me)
        Else
            Close()
        End If


        ' After the dialog, the form closes only if g_EmessoScontrino shows a receipt was issued;
        ' otherwise it stays open for another attempt. Document-only mode closes in every case.
        If g_EmessoScontrino And (F_Banco.SoloScontrino.Checked Or F_Banco.ScontrinoPiuDocumento.Checked) Then
            Close()
        Else
            If Not F_Banco.SoloScontrino.Checked And Not F_Banco.ScontrinoPiuDocumento.Checked Then
                Close()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same key filter as Importo_KeyDown, without the Delete shortcut.
    ''' </summary>
    Private Sub Sconto_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Sconto.KeyDown
        If e.KeyCode < Keys.D0 And e.KeyCode <> Keys.FinalMode And e.KeyCode <> Keys.Back Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Escape also closes the form from the discount field. A point or a comma becomes a comma
    ''' while Sconto has none.
    ''' </summary>
    Private Sub Sconto_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Sconto.KeyPress

        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))

        If KeyAscii = 27 Then Close()

        If KeyAscii = 46 Or KeyAscii = 44 Then
            If Not (VirgolaGiaInserita("Sconto")) Then e.KeyChar = CChar(",")
        End If

    End Sub

    ''' <summary>
    ''' Every change to the percentage recomputes Totale and Resto.
    ''' </summary>
    Private Sub Sconto_TextChanged(sender As System.Object, e As System.EventArgs) Handles Sconto.TextChanged
        CalcolaResto()
    End Sub

    Private Sub Abbuono_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Abbuono.KeyDown
        If e.KeyCode < Keys.D0 And e.KeyCode <> Keys.FinalMode And e.KeyCode <> Keys.Back Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors Sconto_KeyPress for the fixed rebate field, with the same Escape and separator
    ''' handling.
    ''' </summary>
    Private Sub Abbuono_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Abbuono.KeyPress

        Dim KeyAscii As Int16 = CShort(Asc(e.KeyChar))

        If KeyAscii = 27 Then Close()

        If KeyAscii = 46 Or KeyAscii = 44 Then
            If Not (VirgolaGiaInserita("Abbuono")) Then e.KeyChar = CChar(",")
        End If
    End Sub

    Private Sub Abbuono_TextChanged(sender As System.Object, e As System.EventArgs) Handles Abbuono.TextChanged
        CalcolaResto()

    End Sub

    Private Sub LabelSconto_Click(sender As System.Object, e As System.EventArgs)
        AbilitaSconto.Checked = True
    End Sub

    Private Sub LabelAbbuono_Click(sender As System.Object, e As System.EventArgs)
        AbilitaAbbuono.Checked = True
    End Sub

    ''' <summary>
    ''' Switching between discount and rebate empties both fields, so at most one adjustment is
    ''' typed at a time. The chosen field becomes white and editable and the other grey and
    ''' read-only, and focus moves to the editable one.
    ''' </summary>
    Private Sub AbilitaSconto_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles AbilitaSconto.CheckedChanged

        Sconto.Text = ""
        Abbuono.Text = ""

        If AbilitaSconto.Checked Then
            Sconto.BackColor = Color.White
            Sconto.ReadOnly = False
            Abbuono.BackColor = Color.FromArgb(224, 224, 224)
            Abbuono.ReadOnly = True
        Else
            Sconto.BackColor = Color.FromArgb(224, 224, 224)
            Sconto.ReadOnly = True
            Abbuono.BackColor = Color.White
            Abbuono.ReadOnly = False
        End If

        If AbilitaSconto.Checked Then
            Sconto.Focus()
        Else
            Abbuono.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same logic as AbilitaSconto_CheckedChanged and driven by AbilitaSconto's state, so whichever
    ''' of the two boxes raises the event, the layout ends up the same.
    ''' </summary>
    Private Sub AbilitaAbbuono_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles AbilitaAbbuono.CheckedChanged

        Sconto.Text = ""
        Abbuono.Text = ""

        If AbilitaSconto.Checked Then
            Sconto.BackColor = Color.White
            Sconto.ReadOnly = False
            Abbuono.BackColor = Color.FromArgb(224, 224, 224)
            Abbuono.ReadOnly = True
        Else
            Sconto.BackColor = Color.FromArgb(224, 224, 224)
            Sconto.ReadOnly = True
            Abbuono.BackColor = Color.White
            Abbuono.ReadOnly = False
        End If

        If AbilitaSconto.Checked Then
            Sconto.Focus()
        Else
            Abbuono.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Returns focus to Importo so typing can go on right after choosing.
    ''' </summary>
    Private Sub PagamentoScontrino_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles PagamentoScontrino.SelectedIndexChanged
        ImpostaCursoreImporto()
    End Sub

    ''' <summary>
    ''' These GotFocus handlers send focus straight back to Importo, so clicking a keypad or close
    ''' button never leaves the caret outside the amount field.
    ''' </summary>
    Private Sub Chiudi_GotFocus(sender As System.Object, e As System.EventArgs) Handles Chiudi.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub BackSpace_GotFocus(sender As System.Object, e As System.EventArgs) Handles BackSpace.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub CL_GotFocus(sender As System.Object, e As System.EventArgs) Handles CL.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub TastoVirgola_GotFocus(sender As System.Object, e As System.EventArgs) Handles TastoVirgola.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub Tasto0_GotFocus(sender As System.Object, e As System.EventArgs) Handles Tasto0.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub Tasto1_GotFocus(sender As System.Object, e As System.EventArgs) Handles Tasto1.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub Tasto2_GotFocus(sender As System.Object, e As System.EventArgs) Handles Tasto2.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub Tasto3_GotFocus(sender As System.Object, e As System.EventArgs) Handles Tasto3.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub Tasto4_GotFocus(sender As System.Object, e As System.EventArgs) Handles Tasto4.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub Tasto5_GotFocus(sender As System.Object, e As System.EventArgs) Handles Tasto5.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub Tasto6_GotFocus(sender As System.Object, e As System.EventArgs) Handles Tasto6.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub Tasto7_GotFocus(sender As System.Object, e As System.EventArgs) Handles Tasto7.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub Tasto8_GotFocus(sender As System.Object, e As System.EventArgs) Handles Tasto8.GotFocus
        ImpostaCursoreImporto()
    End Sub

    Private Sub Tasto9_GotFocus(sender As System.Object, e As System.EventArgs) Handles Tasto9.GotFocus
        ImpostaCursoreImporto()
    End Sub

    ''' <summary>
    ''' Toggles the discount and rebate panel, placing it over the Importo group. While it is
    ''' visible, the keypad, CL and BackSpace act on Sconto or Abbuono instead of Importo. The
    ''' button caption flips between open and close.
    ''' </summary>
    Private Sub InserisciScontoAbbuono_Click(sender As System.Object, e As System.EventArgs) Handles InserisciScontoAbbuono.Click

        If Not GroupBoxInserisciScontoAbbuono.Visible Then
            GroupBoxInserisciScontoAbbuono.Location = GroupBoxImporto.Location
            GroupBoxInserisciScontoAbbuono.Visible = True
            InserisciScontoAbbuono.Text = "Chiudi Sconto / Abbuono"
            If AbilitaSconto.Checked Then
                Sconto.Focus()
            Else
                Abbuono.Focus()
            End If
        Else
            GroupBoxInserisciScontoAbbuono.Visible = False
            InserisciScontoAbbuono.Text = "Apri Sconto / Abbuono"
            Importo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Empties the tax code; the TextChanged handler then hides this button and restores the insert
    ''' icon.
    ''' </summary>
    Private Sub CancellaPartitaIva_Click(sender As System.Object, e As System.EventArgs) Handles CancellaPartitaIva.Click
        PartitaIvaCodiceFiscale.Text = ""
    End Sub

    ''' <summary>
    ''' Shows the clear button and the filled icon only while a tax code is present.
    ''' </summary>
    Private Sub PartitaIvaCodiceFiscale_TextChanged(sender As System.Object, e As System.EventArgs) Handles PartitaIvaCodiceFiscale.TextChanged

        If PartitaIvaCodiceFiscale.Text = "" Then
            CancellaPartitaIva.Visible = False
            ModificaPartitaIva.Image = ImmagineInserisci0.Image
        Else
            CancellaPartitaIva.Visible = True
            ModificaPartitaIva.Image = ImmagineInserisci1.Image
        End If

    End Sub

    ''' <summary>
    ''' Accepts 11 characters only if ControllaPIVA approves them, 16 only if ControllaCF approves
    ''' them, and 8 with no check. Blank input or any other length leaves the field unchanged and
    ''' shows no message.
    ''' </summary>
    Private Sub ModificaPartitaIva_Click(sender As System.Object, e As System.EventArgs) Handles ModificaPartitaIva.Click
        Dim NPartitaIva As String = Trim(InputBox("P.Iva / Cod. Fisc.:", "Inserire la partita iva o il codice fiscale del cliente", PartitaIvaCodiceFiscale.Text))
        If NPartitaIva <> "" Then
            If Len(NPartitaIva) = 11 Then
                If ControllaPIVA(NPartitaIva) Then
                    PartitaIvaCodiceFiscale.Text = NPartitaIva
                Else
                    MsgBox("Partita iva non valida!", MsgBoxStyle.Critical)
                End If
            End If
            If Len(NPartitaIva) = 16 Then
                If ControllaCF(NPartitaIva) Then
                    PartitaIvaCodiceFiscale.Text = NPartitaIva
                Else
                    MsgBox("Codice fiscale non valido!", MsgBoxStyle.Critical)
                End If
            End If
            If Len(NPartitaIva) = 8 Then
                PartitaIvaCodiceFiscale.Text = NPartitaIva
            End If
        End If

    End Sub

    ''' <summary>
    ''' The lottery code must be exactly 8 characters after trimming. An empty answer, such as when
    ''' the box is cancelled, changes nothing.
    ''' </summary>
    Private Sub ModificaCodiceLotteria_Click(sender As System.Object, e As System.EventArgs) Handles ModificaCodiceLotteria.Click
        Dim NCodiceLotteria As String = Trim(InputBox("Codice Lotteria:", "Inserire il codice lotteria", ""))
        If NCodiceLotteria <> "" Then
            If Len(NCodiceLotteria) = 8 Then
                CodiceLotteria.Text = NCodiceLotteria
            Else
                MsgBox("Codice lotteria non valido!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub

    Private Sub CancellaCodiceLotteria_Click(sender As System.Object, e As System.EventArgs) Handles CancellaCodiceLotteria.Click
        CodiceLotteria.Text = ""
    End Sub

    ''' <summary>
    ''' Same visibility rule as PartitaIvaCodiceFiscale_TextChanged, applied to the lottery code.
    ''' </summary>
    Private Sub CodiceLotteria_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceLotteria.TextChanged
        If CodiceLotteria.Text = "" Then
            CancellaCodiceLotteria.Visible = False
            ModificaCodiceLotteria.Image = ImmagineInserisci0.Image
        Else
            CancellaCodiceLotteria.Visible = True
            ModificaCodiceLotteria.Image = ImmagineInserisci1.Image
        End If
    End Sub

End Class
