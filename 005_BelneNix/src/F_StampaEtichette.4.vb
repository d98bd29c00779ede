' Event handlers for a label-printing form. The filter controls (code, description, price range,
' warehouse, Campo1–Campo5, article type, stock threshold) each call
' ValorizzaLabelArticoliSelezionati to refresh LabelArticoliSelezionati. Inserisci_Click reads
' that label as both its limit and its progress maximum, builds a MySQL query on TabellaArticoli
' from the same controls, and appends one row per article to GrigliaStampaEtichette with the
' discounted price from the chosen list. ConvertiNomeListinoInCampoDatabase and
' ValorizzaNomiCampiScontoDB turn the Listino text into the price column and the shared
' NomeCampoDBSconto1/2 discount column names, which the query and the reader loop both depend on.
' The remaining handlers manage the placeholder over TestoLibero, decimal input in the price
' boxes, and clearing the layout configuration.
Imports MySql.Data.MySqlClient

Partial Public Class F_StampaEtichette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Back or Delete does anything here: it empties Campo5 and recounts. Every other key is
    ''' marked handled, so the box can be cleared from the keyboard but not typed into.
    ''' </summary>
    Private Sub Campo5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo5.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo5.Text = ""
            ValorizzaLabelArticoliSelezionati()
        Else
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' KeyDown alone does not stop the character from being inserted, so KeyPress is also swallowed
    ''' to keep typed text out of Campo5.
    ''' </summary>
    Private Sub Campo5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo5.KeyPress
        e.Handled = True
    End Sub

    Private Sub Magazzino_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Magazzino.SelectedIndexChanged
        ' CodiceMagazzino holds the warehouse codes in the same order as Magazzino's items, so the
        ' code at the same index is copied across. The recount is skipped while
        ' NonFareSelectedIndexChangedMagazzini is set.
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)
        If NonFareSelectedIndexChangedMagazzini = False Then
            ValorizzaLabelArticoliSelezionati()
        End If
    End Sub

    Private Sub Inserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inserisci.Click

        Dim Comando As New MySqlCommand
        Dim Stringa As String
        Dim Lettore As MySqlDataReader
        Dim Indice As Integer
        Dim ScontoR1 As Double
        Dim ScontoR2 As Double

        ' Blocked when g_TipoLicenza has the read-only value, which the message reports as the
        ' "Read" version.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Return
        End If

        ' The selection count is parsed back from the label's text. Zero or a negative value means
        ' the filters match nothing.
        If ConvertiInNumero(LabelArticoliSelezionati.Text) <= 0 Then
            MsgBox("Attenzione, in base alle selezioni effettuate, non ci sono articoli da inserire!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If ConvertiInNumero(LabelArticoliSelezionati.Text) > 10000 Then
            MsgBox("Attenzione, sono stati selezionati più di 10.000 articoli, impossibile inserire!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' Recounting here means the progress maximum set below reflects the current filters.
        ValorizzaLabelArticoliSelezionati()
        Inserisci.Enabled = False

        ScontoR1 = 0
        ScontoR2 = 0

        ProgressBarMenu.Value = 0
        ProgressBarMenu.Maximum = ConvertiInNumero(LabelArticoliSelezionati.Text)

        ' Must run before the SELECT is built, because the query text and the reader loop both use
        ' NomeCampoDBSconto1 and NomeCampoDBSconto2.
        ValorizzaNomiCampiScontoDB()

        ' Only active articles are selected. The price column follows Listino, so "Vendita 2 i.i."
        ' reads PrezzoVendita2IvaInclusa with Sconto1Vendita2 and Sconto2Vendita2.
        Stringa = "Select Indice, Codice, Descrizione, " & ConvertiNomeListinoInCampoDatabase(Listino.Text) & ", CodiciAggiuntivi, " & NomeCampoDBSconto1 & ", " & NomeCampoDBSconto2 & " From TabellaArticoli WHERE ArticoloAttivo = 1 "

        If Tutti.Checked = True Then
            Stringa = Stringa & " and (Tipologia = 'Articolo' or Tipologia = 'ArticoloCompostoProduzione') "
        End If

        If SoloArticoli.Checked = True Then
            Stringa = Stringa & " and Tipologia = 'Articolo' "
        End If

        If SoloArticoliComposti.Checked = True Then
            Stringa = Stringa & " and Tipologia = 'ArticoloCompostoProduzione' "
        End If

        ' Prefix match: typing "AB" gives left(Codice, 2) = @Codice with value "AB". In the other
        ' branch the value is wrapped as "%AB%", so it matches anywhere.
        If CercaIniziali.Checked = True Then
            If Codice.Text <> "" Then
                Stringa = Stringa & " and left(Codice, " & Len(Codice.Text) & ") = @Codice "
                Comando.Parameters.AddWithValue("@Codice", Codice.Text)
            End If
            If Descrizione.Text <> "" Then
                Stringa = Stringa & " and left(Descrizione255, " & Len(Descrizione.Text) & ") = @Descrizione "
                Comando.Parameters.AddWithValue("@Descrizione", Descrizione.Text)
            End If
        Else
            If Codice.Text <> "" Then
                Stringa = Stringa & " and Codice like @Codice "
                Comando.Parameters.AddWithValue("@Codice", "%" & Codice.Text & "%")
            End If
            If Descrizione.Text <> "" Then
                Stringa = Stringa & " and Descrizione255 like @Descrizione "
                Comando.Parameters.AddWithValue("@Descrizione", "%" & Descrizione.Text & "%")
            End If
        End If

        ' A bound of zero counts as no bound. Str writes the number with a period and a leading
        ' space, so an entry of 12,5 adds " >=  12.5 ".
        If ConvertiInNumero(PrezzoDa.Text) <> 0 Then
            Stringa = Stringa & " and " & ConvertiNomeListinoInCampoDatabase(Listino.Text) & " >= " & Str(ConvertiInNumero(PrezzoDa.Text)) & " "
        End If
        If ConvertiInNumero(PrezzoA.Text) <> 0 Then
            Stringa = Stringa & " and " & ConvertiNomeListinoInCampoDatabase(Listino.Text) & " <= " & Str(ConvertiInNumero(PrezzoA.Text)) & " "
        End If


        ' The warehouse flag column name is built from the code, so code 3 filters on Magazzino3 =
        ' 1.
        If CodiceMagazzino.Text <> "Tutti" Then
            Stringa = Stringa & " and Magazzino" & CodiceMagazzino.Text & " = 1"
        End If

        If Campo1.Text <> "" Then
            Stringa = Stringa & " and Campo1 = @Campo1"
            Comando.Parameters.AddWithValue("@Campo1", Campo1.Text)
        End If
        If Campo2.Text <> "" Then
            Stringa = Stringa & " and Campo2 = @Campo2"
            Comando.Parameters.AddWithValue("@Campo2", Campo2.Text)
        End If
        If Campo3.Text <> "" Then
            Stringa = Stringa & " and Campo3 = @Campo3"
            Comando.Parameters.AddWithValue("@Campo3", Campo3.Text)
        End If
        If Campo4.Text <> "" Then
            Stringa = Stringa & " and Campo4 = @Campo4"
            Comando.Parameters.AddWithValue("@Campo4", Campo4.Text)
        End If
        If Campo5.Text <> "" Then
            Stringa = Stringa & " and Campo5 = @Campo5"
            Comando.Parameters.AddWithValue("@Campo5", Campo5.Text)
        End If

        If SoloArticoliCheMovimentanoIlMagazzino.Checked = True Then
            ' A NULL in NonMovimentaMagazzino counts the same as 0, so it is kept.
            Stringa = Stringa & " and (NonMovimentaMagazzino = 0 or isnull(NonMovimentaMagazzino)) "
        End If

        ' The threshold is strict (>) and is checked against QtaMagazzinoN for one warehouse, or
        ' against Qta when "Tutti" is chosen. Its default of "0" therefore keeps only positive
        ' stock.
        If CodiceMagazzino.Text <> "Tutti" Then
            If AbilitaArticoliConQtaMaggioreDi.Checked = True Then
                Stringa = Stringa & " and QtaMagazzino" & CodiceMagazzino.Text & " > " & Str(ConvertiInNumero(ArticoliConQtaMaggioreDi.Text)) & " "
            End If
        Else
            If AbilitaArticoliConQtaMaggioreDi.Checked = True Then
                Stringa = Stringa & " and Qta > " & Str(ConvertiInNumero(ArticoliConQtaMaggioreDi.Text)) & " "
            End If
        End If

        ' With a warehouse chosen, its flag condition is added again. With "Tutti", the rows are
        ' grouped by every selected column.
        If CodiceMagazzino.Text <> "Tutti" Then
            Stringa = Stringa & " and Magazzino" & CodiceMagazzino.Text & " = 1 "
        Else
            Stringa = Stringa & " GROUP BY Indice, Codice, Descrizione, CodiciAggiuntivi, " & ConvertiNomeListinoInCampoDatabase(Listino.Text) & ", " & NomeCampoDBSconto1 & ", " & NomeCampoDBSconto2 & " "
        End If

        Stringa = Stringa & " ORDER BY Codice"

        Comando.CommandText = Stringa
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader()

        If Lettore.HasRows = True Then
            While Lettore.Read
                ' The rows are filled at RowCount - 2 because the grid keeps its empty new-row
                ' entry last, so a freshly added row sits just above it.
                GrigliaStampaEtichette.Rows.Add()

                ' Column layout: 0 index, 1 and 2 code, 3 description, 4 free text, 5 price, 6
                ' label quantity, 7 first additional code.
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.RowCount - 2).Cells(0).Value = Lettore("Indice")
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.RowCount - 2).Cells(1).Value = Lettore("Codice")
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.RowCount - 2).Cells(2).Value = Lettore("Codice")
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.RowCount - 2).Cells(3).Value = Lettore("Descrizione")
                ' NULL discounts become 0 so that CalcolaSconto always gets numbers. ScontoR1 and
                ' ScontoR2 are reset for each row, so one article's discounts never carry over to
                ' the next.
                If IsDBNull(Lettore(NomeCampoDBSconto1)) = False Then
                    ScontoR1 = Lettore(NomeCampoDBSconto1)
                Else
                    ScontoR1 = 0
                End If
                If IsDBNull(Lettore(NomeCampoDBSconto2)) = False Then
                    ScontoR2 = Lettore(NomeCampoDBSconto2)
                Else
                    ScontoR2 = 0
                End If
                ' When the price is NULL the price cell stays empty. Otherwise the two discounts
                ' are applied and the result is formatted to g_DecimaliPrezzo decimals.
                If IsDBNull(Lettore(ConvertiNomeListinoInCampoDatabase(Listino.Text))) = False Then
                    GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.RowCount - 2).Cells(5).Value = FormatNumber(CalcolaSconto(Lettore(ConvertiNomeListinoInCampoDatabase(Listino.Text)), ScontoR1, ScontoR2), g_DecimaliPrezzo)
                End If
                ' Each inserted article starts with one label to print.
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.RowCount - 2).Cells(6).Value = "1"
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.RowCount - 2).Cells(7).Value = EstrapolaPrimoCodiceInCodiciAggiuntiviArticolo(Lettore("CodiciAggiuntivi"))
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.RowCount - 2).Cells(4).Value = TestoLibero.Text

                ' The running total is kept in a field, so repeated inserts keep adding to the
                ' same count shown in the label.
                NumeroEtichetteDaStampareTMP = NumeroEtichetteDaStampareTMP + 1
                LabelEtichetteDaStampare.Text = NumeroEtichetteDaStampareTMP & " Etichette da stampare"

                ' Indice starts at 0 and advances once per row, driving the progress bar up to the
                ' count set as its Maximum.
                Indice = Indice + 1

                ProgressBarMenu.Value = Indice
                ProgressBarMenu.Refresh()

            End While
        End If

        ' The reader must be closed before anything else runs a command on ConnessioneDB, because
        ' MySQL allows only one open reader per connection.
        Lettore.Close()

        ' Scrolls to the last inserted row, then moves the current cell to the code column of the
        ' new-row entry, so more codes can be typed directly.
        GrigliaStampaEtichette.FirstDisplayedScrollingRowIndex = GrigliaStampaEtichette.RowCount - 2
        GrigliaStampaEtichette.Focus()
        GrigliaStampaEtichette.CurrentCell = GrigliaStampaEtichette.Item(2, GrigliaStampaEtichette.RowCount - 1)

        ProgressBarMenu.Value = 0
        ProgressBarMenu.Refresh()

        Inserisci.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' After clearing, the count, the grid sizing and the label preview are refreshed, so the form
    ''' matches an empty list.
    ''' </summary>
    Private Sub ResetElenco_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetElenco.Click
        If MsgBox("Resettare l'elenco delle etichette da stampare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbNo Then Exit Sub
        GrigliaStampaEtichette.Rows.Clear()


        ValorizzaLabelArticoliSelezionati()
        DimensionaGriglia()
        AggiornaAnteprimaEtichetta()

    End Sub

    ''' <summary>
    ''' Enabling the threshold fills in "0" when it is blank, so the query gets a number. Disabling
    ''' it empties the box.
    ''' </summary>
    Private Sub AbilitaArticoliConQtaMaggioreDi_CheckedChanged(sender As Object, e As EventArgs) Handles AbilitaArticoliConQtaMaggioreDi.CheckedChanged
        If AbilitaArticoliConQtaMaggioreDi.Checked = True Then
            ArticoliConQtaMaggioreDi.Enabled = True
            If ArticoliConQtaMaggioreDi.Text = "" Then
                ArticoliConQtaMaggioreDi.Text = "0"
            End If
        Else
            ArticoliConQtaMaggioreDi.Enabled = False
            ArticoliConQtaMaggioreDi.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Maps the price list names shown in Listino to their column names. Any other text returns an
    ''' empty string.
    ''' </summary>
    Public Function ConvertiNomeListinoInCampoDatabase(ListinoTMP As String) As String
        Dim ListinoDB As String = ""
        Select Case ListinoTMP
            Case "Acquisto"
                ListinoDB = "PrezzoAcquisto"
            Case "Acquisto i.i."
                ListinoDB = "PrezzoAcquistoIvaInclusa"
            Case "Vendita 1"
                ListinoDB = "PrezzoVendita1"
            Case "Vendita 1 i.i."
                ListinoDB = "PrezzoVendita1IvaInclusa"
            Case "Vendita 2"
                ListinoDB = "PrezzoVendita2"
            Case "Vendita 2 i.i."
                ListinoDB = "PrezzoVendita2IvaInclusa"
            Case "Vendita 3"
                ListinoDB = "PrezzoVendita3"
            Case "Vendita 3 i.i."
                ListinoDB = "PrezzoVendita3IvaInclusa"
            Case "Vendita 4"
                ListinoDB = "PrezzoVendita4"
            Case "Vendita 4 i.i."
                ListinoDB = "PrezzoVendita4IvaInclusa"
            Case "Vendita 5"
                ListinoDB = "PrezzoVendita5"
            Case "Vendita 5 i.i."
                ListinoDB = "PrezzoVendita5IvaInclusa"
        End Select
        Return ListinoDB
    End Function

    ''' <summary>
    ''' The VAT-inclusive and net versions of a list share the same two discount columns. Unknown
    ''' text leaves both names empty.
    ''' </summary>
    Public Sub ValorizzaNomiCampiScontoDB()
        NomeCampoDBSconto1 = ""
        NomeCampoDBSconto2 = ""
        Select Case Listino.Text
            Case "Acquisto", "Acquisto i.i."
                NomeCampoDBSconto1 = "Sconto1Acquisto"
                NomeCampoDBSconto2 = "Sconto2Acquisto"
            Case "Vendita 1", "Vendita 1 i.i."
                NomeCampoDBSconto1 = "Sconto1Vendita1"
                NomeCampoDBSconto2 = "Sconto2Vendita1"
            Case "Vendita 2", "Vendita 2 i.i."
                NomeCampoDBSconto1 = "Sconto1Vendita2"
                NomeCampoDBSconto2 = "Sconto2Vendita2"
            Case "Vendita 3", "Vendita 3 i.i."
                NomeCampoDBSconto1 = "Sconto1Vendita3"
                NomeCampoDBSconto2 = "Sconto2Vendita3"
            Case "Vendita 4", "Vendita 4 i.i."
                NomeCampoDBSconto1 = "Sconto1Vendita4"
                NomeCampoDBSconto2 = "Sconto2Vendita4"
            Case "Vendita 5", "Vendita 5 i.i."
                NomeCampoDBSconto1 = "Sconto1Vendita5"
                NomeCampoDBSconto2 = "Sconto2Vendita5"
        End Select
    End Sub

    ''' <summary>
    ''' The Enter keystroke is discarded. The last assignment decides e.Handled, so only Enter is
    ''' suppressed.
    ''' </summary>
    Private Sub TestoLibero_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TestoLibero.KeyPress
        Dim pressedKey As Short = Asc(e.KeyChar)
        If pressedKey = Keys.Enter Then e.Handled = True
        Dim Enter As New Integer
        Enter = Convert.ToInt32(e.KeyChar)
        e.Handled = (Enter = Keys.Enter)
    End Sub

    ''' <summary>
    ''' LabelTestoLibero is a placeholder drawn over TestoLibero. Clicking it hides it and moves the
    ''' caret into the box.
    ''' </summary>
    Private Sub LabelSelezionaPagamento_Click(sender As Object, e As EventArgs) Handles LabelTestoLibero.Click
        LabelTestoLibero.Visible = False
        TestoLibero.Focus()
    End Sub
    Private Sub TestoLibero_GotFocus(sender As Object, e As EventArgs) Handles TestoLibero.GotFocus
        LabelTestoLibero.Visible = False
    End Sub
    ''' <summary>
    ''' When focus leaves, the placeholder reappears only if nothing was typed.
    ''' </summary>
    Private Sub TestoLibero_LostFocus(sender As Object, e As EventArgs) Handles TestoLibero.LostFocus
        If TestoLibero.Text = "" Then
            LabelTestoLibero.Visible = True
        Else
            LabelTestoLibero.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Covers changes made in code as well: the placeholder shows only when the box is empty and
    ''' not focused.
    ''' </summary>
    Private Sub TestoLibero_TextChanged(sender As Object, e As EventArgs) Handles TestoLibero.TextChanged
        If TestoLibero.Text = "" And TestoLibero.Focused <> True Then
            LabelTestoLibero.Visible = True
        Else
            LabelTestoLibero.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Tab is skipped because it only moves focus and leaves the filter text unchanged, so no
    ''' recount is needed.
    ''' </summary>
    Private Sub Codice_KeyUp(sender As Object, e As KeyEventArgs) Handles Codice.KeyUp
        If e.KeyCode <> Keys.Tab Then
            ValorizzaLabelArticoliSelezionati()
        End If
    End Sub
    Private Sub Descrizione_KeyUp(sender As Object, e As KeyEventArgs) Handles Descrizione.KeyUp
        If e.KeyCode <> Keys.Tab Then
            ValorizzaLabelArticoliSelezionati()
        End If
    End Sub
    ''' <summary>
    ''' A typed period (character 46) is turned into a comma, so either key enters the decimal
    ''' separator.
    ''' </summary>
    Private Sub PrezzoA_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PrezzoA.KeyPress
        Dim pressedKey As Short = Asc(e.KeyChar)
        If pressedKey = 46 Then
            e.KeyChar = ","
        End If
    End Sub
    Private Sub PrezzoDa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PrezzoDa.KeyPress
        Dim pressedKey As Short = Asc(e.KeyChar)
        If pressedKey = 46 Then
            e.KeyChar = ","
        End If
    End Sub
    ''' <summary>
    ''' Recounts after every key release, so the selection label follows the price range as it is
    ''' typed.
    ''' </summary>
    Private Sub PrezzoA_KeyUp(sender As Object, e As KeyEventArgs) Handles PrezzoA.KeyUp
        ValorizzaLabelArticoliSelezionati()
    End Sub
    Private Sub PrezzoDa_KeyUp(sender As Object, e As KeyEventArgs) Handles PrezzoDa.KeyUp
        ValorizzaLabelArticoliSelezionati()
    End Sub

    Private Sub Listino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Listino.SelectedIndexChanged
        ValorizzaLabelArticoliSelezionati()
    End Sub

    ''' <summary>
    ''' MouseUp is used, so these radio buttons trigger a recount only when clicked with the mouse.
    ''' </summary>
    Private Sub CercaIniziali_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaIniziali.MouseUp
        ValorizzaLabelArticoliSelezionati()
    End Sub
    Private Sub CercaInQualunqueParte_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaInQualunqueParte.MouseUp
        ValorizzaLabelArticoliSelezionati()
    End Sub
    Private Sub CercaEsatta_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaEsatta.MouseUp
        ValorizzaLabelArticoliSelezionati()
    End Sub

    ''' <summary>
    ''' Blanks every layout, position, size and visibility field of the label configuration. The
    ''' preview is then redrawn and the configuration combo reloaded before focus moves to the name
    ''' box for a new entry.
    ''' </summary>
    Private Sub NuovaConfigurazione_Click(sender As Object, e As EventArgs) Handles NuovaConfigurazione.Click
        IndiceConfigurazione.Text = ""
        NomeConfigurazione.Text = ""
        NumeroColonne.Text = ""
        NumeroRighe.Text = ""
        DistanzaTraColonne.Text = ""
        DistanzaTraRighe.Text = ""
        MargineSinistro.Text = ""
        MargineSuperiore.Text = ""

        XBarcode.Text = ""
        XCodiceArticolo.Text = ""
        XDescrizioneArticolo.Text = ""
        XDescrizioneLibera.Text = ""
        XPrezzo.Text = ""

        YBarcode.Text = ""
        YCodiceArticolo.Text = ""
        YDescrizioneArticolo.Text = ""
        YDescrizioneLibera.Text = ""
        YPrezzo.Text = ""

        LBarcode.Text = ""
        HBarcode.Text = ""
        DBarcode.Text = ""
        DCodiceArticolo.Text = ""
        DDescrizioneArticolo.Text = ""
        DDescrizioneLibera.Text = ""
        DPrezzo.Text = ""

        CCodiceArticolo.Text = ""
        CDescrizioneArticolo.Text = ""
        CDescrizioneLibera.Text = ""
        CPrezzo.Text = ""

        VisualizzaBarcode.Checked = False
        VisualizzaBarcodeNumerico.Checked = False
        VisualizzaCodiceArticolo.Checked = False
        VisualizzaDescrizioneArticolo.Checked = False
        VisualizzaDescrizioneLibera.Checked = False
        VisualizzaPrezzo.Checked = False

        GBarcodeNumerico.Checked = False
        GCodiceArticolo.Checked = False
        GDescrizioneArticolo.Checked = False
        GDescrizioneLibera.Checked = False
        GPrezzo.Checked = False

        AggiornaAnteprimaEtichetta()

        CaricaComboConfigurazione()
        NomeConfigurazione.Focus()

    End Sub

End Class
