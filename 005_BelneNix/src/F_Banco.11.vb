' Part of the counter-sale form: it edits the receipt grid RigheScontrino, builds a VAT summary
' from it, and handles customer, price-list, print-option and cash-register actions. Customer and
' price-list choices go through the shared search dialog F_CercaInGriglia, which is set up and
' read back only through global g_ variables. Rebate, percentage-discount and command-box edits
' all change RigheScontrino and then call CalcolaTotaleScontrino. Edits to a single row are
' two-step: a button sets TipoComando and shows GroupBoxComando, and EseguiComando then applies
' the typed value to the row whose index is held in RigaSelezionata.
Imports System.IO
Imports System.Math
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports System.Net.Sockets

Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds GrigliaIvaDocumento with one row per distinct code in receipt column 6. Column 1
    ''' holds the rate from TrovaValoreCodiceIva, column 2 the summed prices net of VAT, and column
    ''' 3 the summed VAT portions. For a line priced 122 (cell 4) at rate 22 (cell 8), 122 / 1.22 =
    ''' 100 goes into column 2 and 122 - 100 = 22 into column 3.
    ''' </summary>
    Public Sub CompilaGrigliaIva()

        Dim AppoggioDataGridViewRow As Integer
        Dim Appoggio As String
        Dim Trovato As Boolean
        Dim IndiceRigaRitrovata, IndiceRigheScontrino As Integer
        Dim Imponibile, ImportoIva As Double

        ' Emptying the grid first means repeated calls rebuild the summary from scratch and never
        ' add to old totals.
        GrigliaIvaDocumento.RowCount = 0

        Trovato = False

        For IndiceRigheScontrino = 0 To RigheScontrino.RowCount - 1

            Appoggio = RigheScontrino.Rows(IndiceRigheScontrino).Cells(6).FormattedValue

            ' Rows with an empty code in column 6 are left out of the summary.
            If Not Appoggio = "" Then

                ' Linear search so that each code gets a summary row only once, the first time it
                ' appears in the receipt.
                For IndiceRigaRitrovata = 0 To GrigliaIvaDocumento.RowCount - 1
                    If GrigliaIvaDocumento.Rows(IndiceRigaRitrovata).Cells(0).Value = Appoggio Then
                        Trovato = True
                        Exit For
                    End If
                Next

                If Trovato = False Then

                    GrigliaIvaDocumento.Rows.Add(1)
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(0).Value = Appoggio
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(1).Value = TrovaValoreCodiceIva(Appoggio)

                    ' Sums every receipt row with this code, not just the current one. Later rows
                    ' with the same code are then skipped by the search above.
                    For AppoggioDataGridViewRow = 0 To RigheScontrino.RowCount - 1

                        If RigheScontrino.Rows(AppoggioDataGridViewRow).Cells(6).Value = Appoggio Then

                            'relazione articolo-iva -> (prezzovenditadef - art_vendita_con_iva / (1 + iva_art / 100)

                            Imponibile = Imponibile + ConvertiInNumero(RigheScontrino.Rows(AppoggioDataGridViewRow).Cells(4).Value) - (ConvertiInNumero(RigheScontrino.Rows(AppoggioDataGridViewRow).Cells(4).Value) / (1 + ConvertiInNumero(RigheScontrino.Rows(AppoggioDataGridViewRow).Cells(8).Value) / 100))

                            ' Double locals start at zero, so the first group begins from zero and
                            ' the reset below clears the sums for the next group.
                            ImportoIva = ImportoIva + ConvertiInNumero(RigheScontrino.Rows(AppoggioDataGridViewRow).Cells(4).Value) / (1 + ConvertiInNumero(RigheScontrino.Rows(AppoggioDataGridViewRow).Cells(8).Value) / 100)

                        End If

                    Next

                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(2).Value = FormatNumber(ImportoIva, g_DecimaliValuta)
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(3).Value = FormatNumber(Imponibile, g_DecimaliValuta)
                    ' Without these resets each new code's totals would include the previous
                    ' codes' amounts.
                    Imponibile = 0
                    ImportoIva = 0

                End If

            End If

            ' Reset for every receipt row. Otherwise, after one code had been found, no later new
            ' code would ever get its own row.
            Trovato = False
        Next


        'Ordino la griglia compilata in base ai valori della colonna indicata
        GrigliaIvaDocumento.Sort(GrigliaIvaDocumento.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        'Deseleziono
        GrigliaIvaDocumento.ClearSelection()

    End Sub

    ''' <summary>
    ''' When no customer is loaded, the price-list choice made with this control is saved. With a
    ''' customer loaded it is not saved, but the buttons are still refreshed. The five handlers
    ''' below work the same way.
    ''' </summary>
    Private Sub ListinoAcquisto_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListinoAcquisto.MouseUp
        If CodiceCliente.Text = "" Then
            CaricaSalvaListinoInUso("Salva")
        End If
        CaricaPulsanti()
    End Sub

    Private Sub ListinoVendita1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListinoVendita1.MouseUp
        If CodiceCliente.Text = "" Then
            CaricaSalvaListinoInUso("Salva")
        End If
        CaricaPulsanti()
    End Sub

    Private Sub ListinoVendita2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListinoVendita2.MouseUp
        If CodiceCliente.Text = "" Then
            CaricaSalvaListinoInUso("Salva")
        End If
        CaricaPulsanti()
    End Sub

    Private Sub ListinoVendita3_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListinoVendita3.MouseUp
        If CodiceCliente.Text = "" Then
            CaricaSalvaListinoInUso("Salva")
        End If
        CaricaPulsanti()
    End Sub

    Private Sub ListinoVendita4_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListinoVendita4.MouseUp
        If CodiceCliente.Text = "" Then
            CaricaSalvaListinoInUso("Salva")
        End If
        CaricaPulsanti()
    End Sub

    Private Sub ListinoVendita5_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListinoVendita5.MouseUp
        If CodiceCliente.Text = "" Then
            CaricaSalvaListinoInUso("Salva")
        End If
        CaricaPulsanti()
    End Sub

    ''' <summary>
    ''' Opens the search dialog in "Anagrafiche" mode and, if a record was picked, copies that
    ''' customer's code, name, price list and two discounts into the form. It then reloads the price
    ''' list and both sets of buttons.
    ''' </summary>
    Private Sub SelezionaCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaCliente.Click

        Dim SingoloDato As DataRow

        g_AggiornaPulsantiBancoInActivate = True

        ' The search globals are cleared before the dialog opens, so a zero index afterwards means
        ' nothing was chosen, not a leftover result.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""

        ' Disposing the default instance makes ShowDialog build a fresh form that reads the search
        ' mode and text set just below.
        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        F_CercaInGriglia.ShowDialog()
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        If Not g_IndiceRicercato = 0 Then

            ' Looks up the chosen index in the customer table that is already in memory. Only the
            ' first match is used, because of the Exit For below.
            Dim ListaDiDati() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(g_IndiceRicercato) & "")

            If ListaDiDati.Count > 0 Then
                For Each SingoloDato In ListaDiDati

                    IndiceCliente.Text = SingoloDato("Indice")
                    CodiceCliente.Text = SingoloDato("Codice").ToString
                    Cliente.Text = SingoloDato("RagioneSociale").ToString
                    ListinoAnagrafica.Text = SingoloDato("Listino").ToString
                    Sconto1Anagrafica.Text = SingoloDato("Sconto1").ToString
                    Sconto2Anagrafica.Text = SingoloDato("Sconto2").ToString

                    Exit For

                Next

                ' Runs only after a record was found, so the price-list load sees the new customer
                ' fields.
                CaricaSalvaListinoInUso("Carica")
                CaricaPulsantiInGriglia()
                CaricaPulsanti()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick a price list in "ListinoBanco" mode. A non-empty first description means
    ''' something was chosen. It is written under the key "F_Banco_Listino" before the list in use
    ''' is loaded and the buttons are rebuilt.
    ''' </summary>
    Private Sub ListinoInUso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListinoInUso.Click
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""

        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "ListinoBanco"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        F_CercaInGriglia.ShowDialog()
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        If Not g_Descrizione1Ricercata = "" Then
            ScriviVarString("F_Banco_Listino", g_Descrizione1Ricercata)
            CaricaSalvaListinoInUso("Carica")

            CaricaPulsantiInGriglia()
            CaricaPulsanti()
        End If

    End Sub

    ''' <summary>
    ''' Does exactly the same as SelezionaCliente_Click, triggered by clicking the customer name
    ''' field instead of the button.
    ''' </summary>
    Private Sub Cliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cliente.Click

        Dim SingoloDato As DataRow

        g_AggiornaPulsantiBancoInActivate = True

        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""

        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        F_CercaInGriglia.ShowDialog()
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        If Not g_IndiceRicercato = 0 Then

            Dim ListaDiDati() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(g_IndiceRicercato) & "")

            If ListaDiDati.Count > 0 Then
                For Each SingoloDato In ListaDiDati

                    IndiceCliente.Text = SingoloDato("Indice")
                    CodiceCliente.Text = SingoloDato("Codice").ToString
                    Cliente.Text = SingoloDato("RagioneSociale").ToString
                    ListinoAnagrafica.Text = SingoloDato("Listino").ToString
                    Sconto1Anagrafica.Text = SingoloDato("Sconto1").ToString
                    Sconto2Anagrafica.Text = SingoloDato("Sconto2").ToString

                    Exit For

                Next

                CaricaSalvaListinoInUso("Carica")
                CaricaPulsantiInGriglia()
                CaricaPulsanti()
            End If
        End If

    End Sub

    ''' <summary>
    ''' If the command box is open, this button only closes it. Otherwise it adds a fixed-amount
    ''' rebate row under the last receipt row, using the amount typed in the second display line
    ''' while the first line is empty.
    ''' </summary>
    Private Sub Abbuono_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Abbuono.Click

        If GroupBoxComando.Visible = True Then
            GroupBoxComando.Visible = False
        Else

            If RigheScontrino.RowCount = 0 Then
                Exit Sub
            End If

            ' Only a row whose column 9 reads "Articolo" can take a rebate. The added row is
            ' tagged "Abbuono Articolo", so pressing the button again at once is refused.
            If RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(9).Value <> "Articolo" Then
                MsgBox("Impossibile inserire un altro abbuono!", MsgBoxStyle.Critical)
                Riga1Display.Text = ""
                Riga2Display.Text = ""
                Exit Sub
            End If

            RigheScontrino.ClearSelection()
            RigaSelezionata.Text = ""

            If ConvertiInNumero(Riga2Display.Text) > 0 And Riga1Display.Text = "" Then

                ' The rebate may not exceed the last row's price. With a price of 10, a rebate of
                ' 12 gives -2 and is rejected, while 10 is accepted.
                If ConvertiInNumero(RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(4).FormattedValue) - ConvertiInNumero(Riga2Display.Text) < 0 Then
                    MsgBox("Attenzione, l'abbuono non può essere maggiore del prezzo dell'articolo!", MsgBoxStyle.Critical)
                    Riga1Display.Text = ""
                    Riga2Display.Text = ""
                    Comando.Text = ""
                    Exit Sub
                End If

                RigheScontrino.Rows.Add(1)
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_Codice).Value = ""
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_Descrizione).Value = "Abbuono"
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_Quantita).Value = 1
                ' Stored as a negative price on a quantity of 1, so that adding up the rows lowers
                ' the receipt total.
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_PrezzoVenduto).Value = ConvertiInNumero(Riga2Display.Text) * -1
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_PrezzoNettoVenduto).Value = ConvertiInNumero(Riga2Display.Text) * -1
                ' After Rows.Add, RowCount - 2 is the article row, so the rebate takes that row's
                ' department and VAT rate.
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_NomeReparto).Value = RigheScontrino.Rows(RigheScontrino.RowCount - 2).Cells(Colonna_Scontrino_NomeReparto).Value
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(7).Value = ""
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_IvaInResoContoDEposito).Value = TrovaValoreCodiceIva(RigheScontrino.Rows(RigheScontrino.RowCount - 2).Cells(Colonna_Scontrino_NomeReparto).Value) 'HO MESSO IN AUTOMATICO QUELLO PRECEDENTE, TANTO SARAPPLICATO DOPO MA RECUPERO VALORE

                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_TipoRiga).Value = "Abbuono Articolo"
                Riga1Display.Text = ""
                Riga2Display.Text = ""
            End If

            ' Runs even when no valid amount was typed, so the total is refreshed anyway.
            CalcolaTotaleScontrino()

        End If

    End Sub

    Private Sub ConfermaComando_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfermaComando.Click
        EseguiComando()
    End Sub

    ''' <summary>
    ''' Applies the command-box value according to TipoComando to the row whose index is in
    ''' RigaSelezionata. It then always clears the command state, hides the box and drops the row
    ''' selection, so the next edit needs a fresh selection.
    ''' </summary>
    Sub EseguiComando()
        If TipoComando = "InserisciModificaSeriale" Then
            ' The serial is stored trimmed, and may be stored empty, which clears it.
            RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(10).Value = Trim(Comando.Text)
        Else
            ' A value of zero or a non-numeric value leaves price and quantity unchanged and skips
            ' the total recalculation.
            If Not ConvertiInNumero(Comando.Text) = 0 Then
                If TipoComando = "ModificaPrezzo" Then
                    RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(Colonna_Scontrino_PrezzoVenduto).Value = ConvertiInNumero(Comando.Text)
                    ' The line net amount is quantity times unit price. For example, quantity 3 at
                    ' a new price of 2.50 gives 7.50.
                    RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(Colonna_Scontrino_PrezzoNettoVenduto).Value = ConvertiInNumero(RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(Colonna_Scontrino_Quantita).Value) * ConvertiInNumero(RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(Colonna_Scontrino_PrezzoVenduto).Value)
                End If

                If TipoComando = "ModificaQuantita" Then
                    RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(Colonna_Scontrino_Quantita).Value = ConvertiInNumero(Comando.Text)
                    RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(Colonna_Scontrino_PrezzoNettoVenduto).Value = ConvertiInNumero(RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(Colonna_Scontrino_Quantita).Value) * ConvertiInNumero(RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(Colonna_Scontrino_PrezzoVenduto).Value)
                End If

                CalcolaTotaleScontrino()

            End If
        End If

        TipoComando = ""
        Comando.Text = ""
        GroupBoxComando.Visible = False
        RigheScontrino.ClearSelection()
        RigaSelezionata.Text = ""

    End Sub

    ''' <summary>
    ''' Adds a percentage discount row for the last receipt row, using the percentage typed in the
    ''' second display line. Unlike Abbuono_Click, it never toggles the command box.
    ''' </summary>
    Private Sub Sconto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sconto.Click

        Dim Prezzo As String

        If RigheScontrino.RowCount = 0 Then
            Exit Sub
        End If

        ' As with rebates, only a row whose column 9 reads "Articolo" accepts a discount, and the
        ' added row is tagged "Sconto Articolo".
        If RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(9).Value <> "Articolo" Then
            MsgBox("Impossibile inserire un altro sconto!", MsgBoxStyle.Critical)
            Riga1Display.Text = ""
            Riga2Display.Text = ""
            Exit Sub
        End If

        RigheScontrino.ClearSelection()
        RigaSelezionata.Text = ""

        If ConvertiInNumero(Riga2Display.Text) > 0 And Riga1Display.Text = "" Then

            Prezzo = RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(4).FormattedValue

            ' The check fails only when the percentage is above 100. For a price of 20 at 150%, 20
            ' - 0.2 * 150 = -10, which is rejected.
            If ConvertiInNumero(Prezzo) - (ConvertiInNumero(Prezzo) / 100) * ConvertiInNumero(Riga2Display.Text) < 0 Then
                MsgBox("Attenzione, lo sconto non può essere maggiore del prezzo dell'articolo!", MsgBoxStyle.Critical)
                Riga1Display.Text = ""
                Riga2Display.Text = ""
                Comando.Text = ""
                Exit Sub
            End If

            RigheScontrino.Rows.Add(1)
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_Codice).Value = ""
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_Descrizione).Value = "Sconto del " & ConvertiInNumero(Riga2Display.Text) & "%"
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_Quantita).Value = 1
            ' The discount is stored as a negative amount. For a price of 20 at 15%, the row holds
            ' -3 and is described as "Sconto del 15%".
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_PrezzoVenduto).Value = ConvertiInNumero(Prezzo) / 100 * ConvertiInNumero(Riga2Display.Text) * -1
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_PrezzoNettoVenduto).Value = ConvertiInNumero(Prezzo) / 100 * ConvertiInNumero(Riga2Display.Text) * -1
            ' RowCount - 2 is the discounted article row, so the discount takes its department and
            ' VAT rate.
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_NomeReparto).Value = RigheScontrino.Rows(RigheScontrino.RowCount - 2).Cells(Colonna_Scontrino_NomeReparto).Value
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(7).Value = ""
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_IvaInResoContoDEposito).Value = TrovaValoreCodiceIva(RigheScontrino.Rows(RigheScontrino.RowCount - 2).Cells(Colonna_Scontrino_NomeReparto).Value) 'HO MESSO IN AUTOMATICO QUELLO PRECEDENTE, TANTO SARAPPLICATO DOPO MA RECUPERO VALORE
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(Colonna_Scontrino_TipoRiga).Value = "Sconto Articolo"
            Riga1Display.Text = ""
            Riga2Display.Text = ""
        End If

        CalcolaTotaleScontrino()

    End Sub

    ''' <summary>
    ''' Sets the caller marker before opening the cash-register configuration dialog. After the
    ''' dialog closes, it reloads the closing configuration so that changes made there take effect.
    ''' </summary>
    Private Sub ConfiguraMisuratoreFiscale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfiguraMisuratoreFiscale.Click
        g_ChiChiamaConfigurazioniMF = "Configurazioni"
        F_Banco_MF.ShowDialog()
        ActivatedDopoShowDialog(Me)

        CaricaConfigurazioniPerChiusura()
    End Sub

    ''' <summary>
    ''' Opens the command box for the serial of the selected receipt row. The value is saved only
    ''' when the command is confirmed through EseguiComando.
    ''' </summary>
    Private Sub Seriale_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Seriale.Click
        If RigaSelezionata.Text = "" Then
            MsgBox("Selezionare l'articolo inserito al quale associare il seriale.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        TipoComando = "InserisciModificaSeriale"
        ' Places the box 6 pixels from the left edge and 40 pixels above the bottom of the receipt
        ' group's height.
        GroupBoxComando.Location = New System.Drawing.Point(6, GroupBoxRigheScontrino.Height - 40)
        GroupBoxComando.Visible = True
        Comando.Text = RigheScontrino.Rows(Val(RigaSelezionata.Text)).Cells(10).FormattedValue 'Trim non ce visto che poi devo inserire il valore nella griglia
        RigheScontrino.BringToFront()
        Comando.Focus()
    End Sub

    ''' <summary>
    ''' All three option handlers test only SoloScontrino. Whichever option changes, receipt-only
    ''' disables and clears automatic document printing, and any other choice restores the saved
    ''' preference.
    ''' </summary>
    Private Sub SoloScontrino_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoloScontrino.CheckedChanged
        If SoloScontrino.Checked = True Then
            GroupBoxStampaAutomaticaDocumento.Enabled = False
            StampaAutomaticaDocumento.Checked = False
        Else
            GroupBoxStampaAutomaticaDocumento.Enabled = True
            ' The saved integer setting is turned into the checkbox state by Converti10.
            StampaAutomaticaDocumento.Checked = Converti10(LeggiVarInteger("F_Banco_StampaAutomaticaDocumento"))
        End If
    End Sub

    Private Sub ScontrinoPiuDocumento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScontrinoPiuDocumento.CheckedChanged
        If SoloScontrino.Checked = True Then
            GroupBoxStampaAutomaticaDocumento.Enabled = False
            StampaAutomaticaDocumento.Checked = False
        Else
            GroupBoxStampaAutomaticaDocumento.Enabled = True
            StampaAutomaticaDocumento.Checked = Converti10(LeggiVarInteger("F_Banco_StampaAutomaticaDocumento"))
        End If
    End Sub

    Private Sub SoloDocumento_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoloDocumento.CheckedChanged
        If SoloScontrino.Checked = True Then
            GroupBoxStampaAutomaticaDocumento.Enabled = False
            StampaAutomaticaDocumento.Checked = False
        Else
            GroupBoxStampaAutomaticaDocumento.Enabled = True
            StampaAutomaticaDocumento.Checked = Converti10(LeggiVarInteger("F_Banco_StampaAutomaticaDocumento"))
        End If
    End Sub

    ''' <summary>
    ''' Loads the Epson printer settings (address, port, operator, serial, department VAT rates,
    ''' four payment types with descriptions, end message) from the "ParametriEpson" section of the
    ''' cash-register configuration file. If the file is missing, the parameters keep their previous
    ''' values. Any missing key reads as an empty string.
    ''' </summary>
    Public Sub CaricaConfigurazioniEpson()

        If Not File.Exists(g_PathFileConfigurazioneRegistratoreDiCassa) Then
            Exit Sub
        End If

        Parametro_IPEpson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IP", "", False)
        Parametro_PortaEpson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "Porta", "", False)
        Parametro_OperatoreEpson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "Operatore", "", False)
        Parametro_SerialeEpson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "Seriale", "", False)

        Parametro_IvaReparto1Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto1", "", False)
        Parametro_IvaReparto2Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto2", "", False)
        Parametro_IvaReparto3Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto3", "", False)
        Parametro_IvaReparto4Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto4", "", False)
        Parametro_IvaReparto5Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "IvaReparto5", "", False)

        Parametro_TipoPagamento1Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento1", "", False)
        Parametro_DescrizionePagamento1Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento1", "", False)
        Parametro_TipoPagamento2Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento2", "", False)
        Parametro_DescrizionePagamento2Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento2", "", False)
        Parametro_TipoPagamento3Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento3", "", False)
        Parametro_DescrizionePagamento3Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento3", "", False)
        Parametro_TipoPagamento4Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "TipoPagamento4", "", False)
        Parametro_DescrizionePagamento4Epson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "DescrizionePagamento4", "", False)

        Parametro_MessaggioFineScontrinoEpson = LeggiSuIni(g_PathFileConfigurazioneRegistratoreDiCassa, "ParametriEpson", "MessaggioFineScontrino", "", False)

    End Sub

    ''' <summary>
    ''' Selects the closing routine by communication method. Only the exact "EPSON FP 81II RT" text
    ''' uses the driver routine. Both Xon/Xoff options and any other text, including an empty one,
    ''' use ChiusuraXonXoff.
    ''' </summary>
    Private Sub Azzera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Azzera.Click

        Select Case MetodoDiComunicazione.Text
            Case Is = "Seriale (Xon / Xoff)", "TCP / IP (Xon / Xoff)"
                ChiusuraXonXoff()
            Case Is = "EPSON FP 81II RT"
                ChiusuraDriverEpson()
            Case Else
                ChiusuraXonXoff()
        End Select

    End Sub

End Class
