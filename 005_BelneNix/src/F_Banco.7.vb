' Runs the sales counter's receipt entry and the binding of articles to the page buttons. An
' article comes either from a page button or from a typed or scanned code, which may be an extra
' barcode. It is checked, priced and written as a row of the RigheScontrino grid. A kit is added
' as one row per component, and an optional lot dialog fills the last row's lot columns. Every
' insertion ends by recomputing the totals. In configuration mode the same buttons instead add or
' remove rows in TabellaPulsantiBanco and reload the button pages. The grid column layout and the
' g_ globals are the state these routines share.
Imports System.IO.Ports
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Exception
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports ActiveReports

Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the article's code, description and price from one of two sources. A positive
    ''' TagPulsante means the button group with that Tag supplies them. Otherwise the CodiceArticolo
    ''' argument is looked up in the database. The row is then added, or the kit is expanded, and
    ''' the input state is reset. When TagPulsante is 0 and CodiceArticolo is empty, no lookup runs
    ''' and the routine continues with an empty code and description and a zero price.
    ''' </summary>
    Sub InserisciArticolo(ByVal TagPulsante As Integer, ByVal CodiceArticolo As String)


        Dim oControllo As Object
        Dim CodiceArticoloTMP As String = ""
        Dim DescrizioneArticolo As String = ""
        Dim PrezzoTMP As Double
        Dim QuantitaTMP As Double
        Dim NumeroLottoTMP As String
        Dim ScadenzaLottoTMP As String

        ' A typed quantity of zero or less falls back to 1, so a plain button press or scan always
        ' sells one unit.
        If ConvertiInNumero(QuantitaDaInserire.Text) > 0 Then
            QuantitaTMP = ConvertiInNumero(QuantitaDaInserire.Text)
        Else
            QuantitaTMP = 1
        End If

        If TagPulsante > 0 Then

            For Each ctr1 As Object In GroupBoxArticoli.Controls

                ' In the matching group, the TextBox holds the article code, the Button caption
                ' holds the description and the Label holds the price.
                If ctr1.tag = TagPulsante Then
                    For Each oControllo In ctr1.Controls
                        Select Case oControllo.GetType().Name

                            Case "TextBox"
                                CodiceArticoloTMP = oControllo.text

                            Case "Button"
                                DescrizioneArticolo = oControllo.text

                        End Select
                        ' A nonzero amount on the second display line, with quantity 1 and an
                        ' empty first line, becomes the price instead of the button's Label. For
                        ' example, 2,50 shown there followed by a button press sells one unit at
                        ' 2,50. The check repeats for every child control, so the override wins
                        ' whatever order the controls come in.
                        If ConvertiInNumero(Riga2Display.Text) <> 0 And QuantitaTMP = 1 And Riga1Display.Text = "" Then
                            PrezzoTMP = ConvertiInNumero(Riga2Display.Text)
                        Else
                            If oControllo.GetType().Name = "Label" Then
                                PrezzoTMP = ConvertiInNumero(oControllo.text)
                            End If
                        End If

                    Next
                End If
            Next
        Else
            If CodiceArticolo <> "" Then
                ' A scanned extra barcode is first mapped to the article's main code, so every
                ' later lookup uses that main code.
                CodiceArticolo = InserisciCodiceSeEsisteCodiceABarre(CodiceArticolo)
                CodiceArticoloTMP = CodiceArticolo
                DescrizioneArticolo = TrovaDescrizioneArticoloDaCodice(CodiceArticolo)
                PrezzoTMP = TrovaPrezzoArticoloDaCodice(CodiceArticolo, TrovaListinoSelezionato(), True, "")

                ' The customer discounts apply only when at least one of them is positive. Both
                ' values are passed to CalcolaSconto together.
                If ConvertiInNumero(Sconto1Anagrafica.Text) > 0 Or ConvertiInNumero(Sconto2Anagrafica.Text) > 0 Then
                    PrezzoTMP = CalcolaSconto(PrezzoTMP, ConvertiInNumero(Sconto1Anagrafica.Text), ConvertiInNumero(Sconto2Anagrafica.Text))
                End If
                ' An unknown code flashes the display red with a beep for 300 ms. The display is
                ' then reset, the quantity cleared and focus returned to Codice, and the routine
                ' exits before any row is added.
                If EsistenzaCodice(CodiceArticolo, "Articolo") = False Then
                    Display.BackColor = Color.Red
                    Riga1Display.Text = ""
                    Riga2Display.Text = "CODICE NON TROVATO"
                    Beep()
                    Me.Refresh()
                    Threading.Thread.Sleep(300)

                    Riga1Display.Text = ""
                    Riga2Display.Text = FormatNumber(0, g_DecimaliValuta)
                    Display.BackColor = Color.FromArgb(64, 64, 64)
                    CalcolaTotaleScontrino()
                    RigaSelezionata.Text = ""
                    RigheScontrino.ClearSelection()
                    QuantitaDaInserire.Text = ""
                    Codice.Focus()
                    Exit Sub
                End If

                ' An inactive article is refused the same way as an unknown one, with its own
                ' message on the display.
                If ControllaSeCodiceAttivo(CodiceArticolo, "Articolo") = False Then
                    Display.BackColor = Color.Red
                    Riga1Display.Text = ""
                    Riga2Display.Text = "ARTICOLO NON ATTIVO"
                    Beep()
                    Me.Refresh()
                    Threading.Thread.Sleep(300)

                    Riga1Display.Text = ""
                    Riga2Display.Text = FormatNumber(0, g_DecimaliValuta)
                    Display.BackColor = Color.FromArgb(64, 64, 64)
                    CalcolaTotaleScontrino()
                    RigaSelezionata.Text = ""
                    RigheScontrino.ClearSelection()
                    QuantitaDaInserire.Text = ""
                    Codice.Focus()
                    Exit Sub
                End If

            End If
        End If

        ' The "quantity x" prefix appears only when a quantity was actually typed, not when it
        ' defaulted to 1. For example, typing 3 gives "3 x description".
        If ConvertiInNumero(QuantitaDaInserire.Text) <> 0 Then
            Riga1Display.Text = QuantitaDaInserire.Text & " x " & DescrizioneArticolo
        Else
            Riga1Display.Text = DescrizioneArticolo
        End If


        ' Shows the line total on the second display line. For example, 3 units at 1,50 show 4,50,
        ' rounded to g_DecimaliValuta.
        Riga2Display.Text = FormatNumber(QuantitaTMP * PrezzoTMP, g_DecimaliValuta)

        'Aggiunta 27-02-2013 per inserimento articoli collegati
        If TrovaDatiArticolo(CodiceArticoloTMP, "Tipologia") = "ArticoloCompostoKit" Then
            ' For a kit, no row is added for the kit code itself, and its components are appended
            ' in its place. The display still shows the kit's own description and price.
            InserisciArticoliCollegatiKIT(CodiceArticoloTMP, RigheScontrino.RowCount - 1)

        Else
            ' Columns of each row: 0 code, 1 description, 2 quantity, 3 unit price, 4 line total,
            ' 6 VAT code, 7 unit of measure, 8 VAT rate, 9 row type. CalcolaTotaleScontrino reads
            ' columns 2, 4 and 9.
            RigheScontrino.Rows.Add(1)

            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(0).Value = CodiceArticoloTMP
            If InserisciNomePaginaInDescrizione.Checked = True Then
                ' With the option checked, the description is prefixed with the name of the
                ' currently selected page.
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(1).Value = g_NomePaginaSelezionata & " - " & DescrizioneArticolo
            Else
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(1).Value = DescrizioneArticolo
            End If
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(2).Value = QuantitaTMP
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(3).Value = PrezzoTMP
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(4).Value = QuantitaTMP * PrezzoTMP
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(6).Value = TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva")
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(7).Value = TrovaDatiArticolo(CodiceArticoloTMP, "UM")
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(8).Value = TrovaValoreCodiceIva(TrovaDatiArticolo(CodiceArticoloTMP, "CodiceIva"))
            RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(9).Value = "Articolo"

        End If

        ' The lot dialog runs only when lots are enabled and this article uses lots. The default
        ' form instance is disposed first, so the dialog opens fresh with this article's lot grid.
        ' Its choice comes back through g_NumeroLottoSelezionato and g_ScadenzaLottoSelezionato.
        ' Both are written into columns 11 and 12 of the last row, which for a kit is its last
        ' component.
        If Lotti.Checked = True Then
            If ArticoloConLotti(CodiceArticoloTMP) = True Then
                F_InserimentoNumeroLotto.Dispose()
                F_InserimentoNumeroLotto.CodiceArticolo.Text = Trim(CodiceArticoloTMP)
                F_InserimentoNumeroLotto.AggiornaGrigliaLotti()
                F_InserimentoNumeroLotto.ShowDialog()

                ' An empty lot number leaves column 11 unchanged.
                If g_NumeroLottoSelezionato <> "" Then
                    RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(11).Value = g_NumeroLottoSelezionato
                End If

                ' The expiry is stored only when it passes the IsDateCris check.
                If IsDateCris(g_ScadenzaLottoSelezionato) = True Then
                    RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(12).Value = g_ScadenzaLottoSelezionato
                End If

                ' Clears the expiry reference date used by the lot dialog, so the next insertion
                ' does not reuse it.
                g_DataRiferimentoScadenza = ""
            End If
        End If

        ' Resets the quantity, command box and selection and refreshes the totals, so the next
        ' scan starts from a clean state.
        QuantitaDaInserire.Text = ""
        CalcolaTotaleScontrino()
        Comando.Text = ""
        GroupBoxComando.Visible = False
        RigheScontrino.ClearSelection()
        RigaSelezionata.Text = ""
        Codice.Focus()
    End Sub

    ''' <summary>
    ''' Reads the kit's component rows from TabellaDistintaBase in their Ordinamento order and
    ''' appends one receipt row per component. The receipt row mirrors the column layout used by
    ''' InserisciArticolo. The reader is open on the shared ConnessioneDB until the loop ends.
    ''' </summary>
    Sub InserisciArticoliCollegatiKIT(ByVal CodiceArticoloKIT As String, ByVal NumeroRigaArticoloKIT As Integer)
        Dim Comando As New MySqlCommand
        Dim CodiceIvaTMP As String
        Dim AliquotaIvaTMP As Double
        Dim RigaComposizioneKIT As Integer
        Dim RigaKitAutomaticaTMP As Boolean
        Dim Quantita As Integer
        Dim TipologiaPrezzoDistinta As String

        g_Comando = "Select * from TabellaDistintaBase where CodiceArticoloComposto = @CodiceArticoloComposto " & "ORDER BY Ordinamento "
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@CodiceArticoloComposto", CodiceArticoloKIT)
        Comando.Connection = ConnessioneDB

        Dim Reader As MySqlDataReader = Comando.ExecuteReader

        RigaKitAutomaticaTMP = False

        Quantita = 1

        ' The kit's price mode decides whether component prices come from the bill of materials or
        ' from a price list.
        TipologiaPrezzoDistinta = TrovaDatiArticolo(ConvertiInStringa(CodiceArticoloKIT), "TipologiaPrezziDistinta")

        If Reader.HasRows = True Then
            While Reader.Read()
                CodiceIvaTMP = TrovaDatiArticolo(Reader("CodiceArticolo"), "CodiceIva")
                AliquotaIvaTMP = TrovaValoreCodiceIva(CodiceIvaTMP)
                RigaComposizioneKIT = NumeroRigaArticoloKIT + Quantita

                If RigaKitAutomaticaTMP = False Then
                    RigheScontrino.Rows.Add(1)
                End If

                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(0).Value = Reader("CodiceArticolo")

                If InserisciNomePaginaInDescrizione.Checked = True Then
                    RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(1).Value = g_NomePaginaSelezionata & " - " & Reader("DescrizioneArticolo")
                Else
                    RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(1).Value = Reader("DescrizioneArticolo")
                End If

                ' Quantity, price and line total are filled only when the component row has both a
                ' quantity and a price. Otherwise those cells stay empty, while the code,
                ' description, VAT and type are still set.
                If IsDBNull(Reader("QuantitaArticolo")) = False And IsDBNull(Reader("PrezzoArticolo")) = False Then
                    RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(2).Value = Reader("QuantitaArticolo")

                    ' "Manuali", or "Da Listino" with an empty Listino, uses the price stored on
                    ' the component row. Every other case looks up the component's price in that
                    ' row's Listino.
                    If (TipologiaPrezzoDistinta = "Manuali" Or (TipologiaPrezzoDistinta = "Da Listino" And Reader("Listino") = "")) Then
                        RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(3).Value = FormatNumber(Reader("PrezzoArticolo"), g_DecimaliPrezzo)

                    Else
                        RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(3).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(ConvertiInStringa(Reader("CodiceArticolo")), ConvertiInStringa(Reader("Listino")), True, ""), g_DecimaliPrezzo)
                    End If


                    ' The line total uses the price as formatted in cell 3, so it is already
                    ' rounded to g_DecimaliPrezzo. For example, quantity 2 with a price shown as
                    ' 1,24 gives 2,48.
                    RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(4).Value = Reader("QuantitaArticolo") * ConvertiInNumeroPerDB(RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(3).FormattedValue)
                End If


                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(6).Value = CodiceIvaTMP
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(7).Value = Reader("UMArticolo")
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(8).Value = AliquotaIvaTMP
                RigheScontrino.Rows(RigheScontrino.RowCount - 1).Cells(9).Value = "Articolo"


                If RigaKitAutomaticaTMP = True Then
                    RigheScontrino.Rows.Add(1)
                End If

                Quantita += 1

            End While
        End If

        ' Closes the reader so the shared connection can run later commands.
        Reader.Close()

        If RigaKitAutomaticaTMP = True Then
            RigheScontrino.Rows.RemoveAt(RigheScontrino.RowCount - 2)
        End If

    End Sub

    ''' <summary>
    ''' Maps an extra barcode to the article's main code using the in-memory TabellaArticoli.
    ''' CodiciAggiuntivi holds codes wrapped in "|", so "%|code|%" matches only a whole entry. For
    ''' example, "|8001|8002|" matches 8002 but not 800. The first matching row's Codice is
    ''' returned, and with no match the input is returned unchanged.
    ''' </summary>
    Function InserisciCodiceSeEsisteCodiceABarre(ByVal CodiceABarreTMP As String) As String
        Dim CodiceABarre As String = ""
        Dim RigheQuery() As Data.DataRow = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%|" & ConvertiInStringaPerLikeSuDataSet(CodiceABarreTMP) & "|%'")

        If RigheQuery.Count > 0 Then
            For Each RigaCorrente As Data.DataRow In RigheQuery
                CodiceABarre = RigaCorrente("Codice")
                Exit For
            Next
        Else
            CodiceABarre = CodiceABarreTMP
        End If

        Return CodiceABarre
    End Function

    ''' <summary>
    ''' Reports whether any receipt row has this code in column 0. The loop does not stop at the
    ''' first match, so RigaArticoloGiaInserito ends up holding the index of the last matching row.
    ''' </summary>
    Function ArticoloGiaInserito(ByVal CodiceTMP As String) As Boolean
        Dim Trovato As Boolean = False
        Dim k As Integer

        For k = 0 To RigheScontrino.RowCount - 1
            If RigheScontrino.Rows(k).Cells(0).Value = CodiceTMP Then
                RigaArticoloGiaInserito = k
                Trovato = True
            End If
        Next

        ArticoloGiaInserito = Trovato
    End Function

    ''' <summary>
    ''' Recomputes the three totals on screen. The receipt total is the sum of column 4 over all
    ''' rows. The item count sums column 2 only for rows whose type is "Articolo". The VAT total is
    ''' the sum of column 3 of GrigliaIvaDocumento.
    ''' </summary>
    Sub CalcolaTotaleScontrino()
        Dim i As Integer
        Dim TotaleScontrinoTMP As Double
        Dim TotaleArticoliScontrinoTMP As Integer


        TotaleArticoliScontrinoTMP = 0
        TotaleScontrinoTMP = 0

        For i = 0 To RigheScontrino.RowCount - 1
            TotaleScontrinoTMP = TotaleScontrinoTMP + ConvertiInNumero(RigheScontrino.Rows(i).Cells(4).FormattedValue)

            ' For example, rows with quantities 2 and 1, both of type "Articolo", show "3
            ' Articoli".
            If RigheScontrino.Rows(i).Cells(9).FormattedValue = "Articolo" Then
                TotaleArticoliScontrinoTMP = TotaleArticoliScontrinoTMP + ConvertiInNumero(RigheScontrino.Rows(i).Cells(2).FormattedValue)
            End If
        Next

        TotaleScontrino.Text = FormatNumber(TotaleScontrinoTMP, g_DecimaliValuta) & " €"
        TotaleArticoliScontrino.Text = TotaleArticoliScontrinoTMP & " Articoli"

        ' The same accumulator is reused for the VAT total, so it must be zeroed here.
        TotaleScontrinoTMP = 0

        For i = 0 To GrigliaIvaDocumento.RowCount - 1
            TotaleScontrinoTMP = TotaleScontrinoTMP + ConvertiInNumero(GrigliaIvaDocumento.Rows(i).Cells(3).Value)
        Next

        TotaleIvaScontrino.Text = FormatNumber(TotaleScontrinoTMP, g_DecimaliValuta) & " €"

    End Sub

    ''' <summary>
    ''' Opens F_Magazzino as an article picker, signalled by g_ChiamaArticoloDaBanco. A nonzero
    ''' g_IndiceArticolo means an article was chosen. The DELETE and INSERT run in one batch, so any
    ''' earlier article on that button is replaced. The picker flag is cleared on both paths.
    ''' </summary>
    Sub AssociaArticolo(ByVal TagPulsante As Integer)
        Dim Comando As New MySqlCommand

        g_ChiamaArticoloDaBanco = True
        F_Magazzino.ShowDialog()


        If g_IndiceArticolo <> 0 Then

            g_Comando = "DELETE FROM TabellaPulsantiBanco where NumeroPulsante = " & TrovaNumeroPulsante(TagPulsante) & "; "

            g_Comando = g_Comando & "INSERT INTO TabellaPulsantiBanco (NumeroPulsante, Codice) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & TrovaNumeroPulsante(TagPulsante) & ", "
            g_Comando = g_Comando & "@Codice "
            g_Comando = g_Comando & ");"

            Comando.CommandText = g_Comando
            Comando.Parameters.AddWithValue("@Codice", TrovaCodiceArticoloDaIndice(g_IndiceArticolo))
            Comando.Connection = ConnessioneDB

            Comando.ExecuteNonQuery()
            Comando.Dispose()

            ' Resets the picked index so a later call does not reuse this selection.
            g_IndiceArticolo = 0

            ' Reloads the button grid and captions so the new binding is visible right away.
            CaricaPulsantiInGriglia()
            CaricaPulsanti()
            ControllaEsistenzaArticoliPagina()

        End If

        Codice.Focus()
        g_ChiamaArticoloDaBanco = False

    End Sub

    Sub EliminaArticoloDaPulsante(ByVal TagPulsante As Integer)
        Dim Comando As New MySqlCommand
        Dim Risposta As Integer

        ' Answering No leaves the binding untouched.
        Risposta = MsgBox("Eliminare l'articolo dal tasto selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Risposta = vbNo Then
            Exit Sub
        End If


        g_Comando = "DELETE FROM TabellaPulsantiBanco where NumeroPulsante = " & TrovaNumeroPulsante(TagPulsante) & " "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Comando.ExecuteNonQuery()
        Comando.Dispose()

        CaricaPulsantiInGriglia()
        CaricaPulsanti()
        ControllaEsistenzaArticoliPagina()

        Codice.Focus()

    End Sub

    ''' <summary>
    ''' Converts a button's position on the current page into its global number, with 35 buttons per
    ''' page. The result is 35 × (page − 1) + tag, so tag 5 on page 2 gives 40.
    ''' </summary>
    Function TrovaNumeroPulsante(ByVal TagPulsante As Integer) As Integer

        TrovaNumeroPulsante = (35 * TrovaNumeroPagina()) - (35 - TagPulsante)

    End Function

    ''' <summary>
    ''' In configuration mode a button with no bound code gets one assigned, and a bound button is
    ''' offered for removal. Outside configuration mode it sells its article. Buttons 2 to 8 follow
    ''' the same pattern, each with its own code TextBox.
    ''' </summary>
    Private Sub Articolo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo1.Click
        If AbilitaConfigurazionePulsante.Checked Then
            If CodiceArticoloPulsante1.Text = "" Then
                AssociaArticolo(Articolo1.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo1.Tag))
            End If
        Else
            InserisciArticolo(Val(Articolo1.Tag), "")
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour for button 2, keyed on CodiceArticoloPulsante2.
    ''' </summary>
    Private Sub Articolo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo2.Click
        If AbilitaConfigurazionePulsante.Checked Then
            If CodiceArticoloPulsante2.Text = "" Then
                AssociaArticolo(Articolo2.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo2.Tag))
            End If
        Else
            InserisciArticolo(Val(Articolo2.Tag), "")
        End If
    End Sub

    Private Sub Articolo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo3.Click
        If AbilitaConfigurazionePulsante.Checked Then
            If CodiceArticoloPulsante3.Text = "" Then
                AssociaArticolo(Articolo3.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo3.Tag))
            End If
        Else
            InserisciArticolo(Val(Articolo3.Tag), "")
        End If

    End Sub

    ''' <summary>
    ''' Same behaviour for button 4, keyed on CodiceArticoloPulsante4.
    ''' </summary>
    Private Sub Articolo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo4.Click
        If AbilitaConfigurazionePulsante.Checked Then
            If CodiceArticoloPulsante4.Text = "" Then
                AssociaArticolo(Articolo4.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo4.Tag))
            End If
        Else
            InserisciArticolo(Val(Articolo4.Tag), "")
        End If

    End Sub

    Private Sub Articolo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo5.Click
        If AbilitaConfigurazionePulsante.Checked Then
            If CodiceArticoloPulsante5.Text = "" Then
                AssociaArticolo(Articolo5.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo5.Tag))
            End If
        Else
            InserisciArticolo(Val(Articolo5.Tag), "")
        End If

    End Sub

    ''' <summary>
    ''' Same behaviour for button 6, keyed on CodiceArticoloPulsante6.
    ''' </summary>
    Private Sub Articolo6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo6.Click
        If AbilitaConfigurazionePulsante.Checked Then
            If CodiceArticoloPulsante6.Text = "" Then
                AssociaArticolo(Articolo6.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo6.Tag))
            End If
        Else
            InserisciArticolo(Val(Articolo6.Tag), "")
        End If

    End Sub

    Private Sub Articolo7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo7.Click
        If AbilitaConfigurazionePulsante.Checked Then
            If CodiceArticoloPulsante7.Text = "" Then
                AssociaArticolo(Articolo7.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo7.Tag))
            End If
        Else
            InserisciArticolo(Val(Articolo7.Tag), "")
        End If

    End Sub

    ''' <summary>
    ''' Same behaviour for button 8, keyed on CodiceArticoloPulsante8.
    ''' </summary>
    Private Sub Articolo8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Articolo8.Click
        If AbilitaConfigurazionePulsante.Checked Then
            If CodiceArticoloPulsante8.Text = "" Then
                AssociaArticolo(Articolo8.Tag)
            Else
                EliminaArticoloDaPulsante(Val(Articolo8.Tag))
            End If
        Else
            InserisciArticolo(Val(Articolo8.Tag), "")
        End If
    End Sub

End Class
