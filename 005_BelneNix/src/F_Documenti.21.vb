' Writes the document's grid rows to the MySQL table TabellaRighe and gathers totals and side
' effects for the save. SalvaRighe first drops blank rows at the end of the grid. It then sends
' one INSERT per remaining row, mixing literal values with named parameters, and adds each row's
' deductible VAT to the form-level TotaleIvaACreditoDebito. When enabled, it also pushes new
' purchase and sale prices to the article records and queues stock-moving articles for
' realignment. After the loop it adds deductible VAT on the expense and collection-fee amounts,
' then calls SalvaGrigliaAltriDati and AggiornaTabellaMovimentiArticoli. TestoPerDB turns empty
' cell and control values into strings before they are bound as parameters.
Imports MySql.Data.MySqlClient
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Persists every grid row except the last one and recomputes TotaleIvaACreditoDebito from
    ''' scratch. It reads the document header from form controls, so those must already hold the
    ''' values to save. PercentualeDetrazione and the flag
    ''' CreateOModificateSchedeArticoliInDocumento are form state that this method overwrites or
    ''' sets.
    ''' </summary>
    Public Sub SalvaRighe()
        Dim i As Integer
        Dim Quantita As Double
        Dim ListinoArticolo As Double
        Dim NuovoPrezzo As Double
        Dim ProvvigioneAgente As Double
        Dim SpeseIncasso As Double
        Dim PrezzoUnitario As Double
        Dim CodiceArticolo As String
        Dim Sconto1 As Double
        Dim Sconto2 As Double
        Dim ImportoIva As Double
        Dim ValoreIva As Double
        Dim CodiceIva As String
        Dim CommandR As MySqlCommand = New MySqlCommand
        Dim ValoreIvaSpeseIncasso As Double
        Dim TotaleIva As Double
        Dim ValoreIvaSpese As Double
        Dim Sconto As String
        Dim RigheArticoliDaRiallinare As DataRow()
        Dim v As Integer

        ' Reset here because the loop and the expense blocks below only ever add to this total.
        TotaleIvaACreditoDebito = 0

        ' Trims blank rows at the end of the grid, walking upward from the second-to-last row. A
        ' row is blank when cells 0, 1 and 3 are all empty. Row 0 is never removed because of the
        ' i > 0 test. For example, with 5 rows where rows 3 and 2 are blank: row 3 is removed,
        ' then row 2, and the walk stops at row 1.
        If Righe.RowCount > 1 Then
            For v = 0 To Righe.RowCount - 1
                If v = 0 Then
                    i = Righe.RowCount - v - 2
                Else
                    ' Decrementing after RemoveAt still points at the row just above, because
                    ' removal only shifts the rows below it.
                    i -= 1
                End If
                If Righe.Rows(i).Cells(0).FormattedValue = "" And Righe.Rows(i).Cells(1).FormattedValue = "" And Righe.Rows(i).Cells(3).FormattedValue = "" And i > 0 Then
                    Righe.Rows.RemoveAt(i)
                    Righe.ClearSelection()
                Else
                    Exit For
                End If
            Next
        End If
        ' The last grid row is left out of the insert loop. Its withholding and Enasarco cells are
        ' zeroed so they start cleared.
        Righe.Rows(Righe.RowCount - 1).Cells(NumColRitenuta).Value = 0
        Righe.Rows(Righe.RowCount - 1).Cells(NumColEnasarco).Value = 0

        CodiceArticolo = ""
        ' Goes up to RowCount - 2, so the last row is never saved.
        For i = 0 To Righe.RowCount - 2
            ' A row that has a quantity but no warehouse gets the form's warehouse, written as
            ' "code - description". Only its first two characters are stored later.
            If Righe.Rows(i).Cells(NumColCodiceMagazzino).FormattedValue = "" And Righe.Rows(i).Cells(3).FormattedValue <> "" Then
                Righe.Rows(i).Cells(NumColCodiceMagazzino).Value = CodiceMagazzino.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzino.Text)
            End If

            CodiceArticolo = ConvertiInStringa(Righe.Rows(i).Cells(0).Value)
            Quantita = ConvertiInNumeroPerDB(Righe.Rows(i).Cells(3).Value)
            ListinoArticolo = ConvertiInNumeroPerDB(Righe.Rows(i).Cells(4).Value)
            ' The cleaned discount text is used only for the article price updates. The INSERT
            ' below binds the raw value from cell 6.
            Sconto = PulisciStringaCampoScontoTEXT(Righe.Rows(i).Cells(6).FormattedValue)
            Sconto1 = ConvertiInNumeroPerDB(Righe.Rows(i).Cells(7).Value)
            Sconto2 = ConvertiInNumeroPerDB(Righe.Rows(i).Cells(8).Value)
            ' Taken from the total-price column. This amount goes into Totale and is the base for
            ' commission and deductible VAT when VAT is not included.
            PrezzoUnitario = ConvertiInNumeroPerDB(Righe.Rows(i).Cells(NumColPrezzoTotale).Value)
            CodiceIva = ConvertiInStringa(Righe.Rows(i).Cells(9).Value)
            ProvvigioneAgente = ConvertiInNumeroPerDB(Righe.Rows(i).Cells(5).Value)
            ImportoIva = ConvertiInNumeroPerDB(Righe.Rows(i).Cells(NumColImponibile).Value)
            ValoreIva = ConvertiInNumeroPerDB(Righe.Rows(i).Cells(NumColIva).Value)
            TotaleIva = ConvertiInNumeroPerDB(Righe.Rows(i).Cells(NumColIvato).Value)

            ' The rate is looked up from the row's VAT code. It fills the ValoreIva column and is
            ' used in the VAT-credit sum and in the price updates.
            ValoreIvaSpese = TrovaValoreCodiceIva(CodiceIva)

            ' When the list price is negative, the row's NumColArticolo cell is set to 0 before
            ' being written. Negative rows also skip the price updates and realignment below.
            If ListinoArticolo < 0 Then
                Righe.Rows(i).Cells(NumColArticolo).Value = 0
            End If

            ' Parameters are cleared for each row so the same names can be added again on the
            ' shared command.
            CommandR.Parameters.Clear()
            ' The VALUES built below must follow this column list one for one and in the same
            ' order. Adding or moving a column means changing both.
            g_Comando = "INSERT INTO TabellaRighe (IndiceDocumento, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, Codice, Descrizione, UM, Qta, PrezzoUnitario, ScontoTEXT, Sconto1, Sconto2, CodiceIva, ValoreIva, Totale, Ritenuta, Articolo, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, CodiceAnagrafica, TotaleIva, TotaleIvato, CodiceAgente, Agente, PercentualeProvvigioneAgente, Cap, Comune, Provincia, ProvvigioneAgente, Seriale, ModelloX, Imponibile, Iva, Ivato, Descrizione255, CodiceMagazzino, NumeroLotto, ScadenzaLotto, DescrizioneRTF, TotaleEvasi, Enasarco ) "
            g_Comando = g_Comando & "VALUES ("
            ' Numeric header fields go in as literals through Val. Text fields go through
            ' parameters.
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "@CodiceDocumento, "
            CommandR.Parameters.AddWithValue("@CodiceDocumento", TestoPerDB(CodiceDocumento.Text))
            g_Comando = g_Comando & "@TipoDocumento, "
            CommandR.Parameters.AddWithValue("@TipoDocumento", TestoPerDB(TipoDocumento.Text))
            g_Comando = g_Comando & "" & Val(NumeroDocumento.Text) & ", "
            g_Comando = g_Comando & "@SerieDocumento, "
            CommandR.Parameters.AddWithValue("@SerieDocumento", TestoPerDB(SerieDocumento.Text))
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) & "', "
            g_Comando = g_Comando & "@Codice,"
            CommandR.Parameters.AddWithValue("@Codice", TestoPerDB(Righe.Rows(i).Cells(0).Value))
            g_Comando = g_Comando & "@Descrizione,"
            CommandR.Parameters.AddWithValue("@Descrizione", TestoPerDB(Righe.Rows(i).Cells(1).Value))
            g_Comando = g_Comando & "@UM,"
            CommandR.Parameters.AddWithValue("@UM", TestoPerDB(Righe.Rows(i).Cells(2).Value))
            ' Str always writes a period as the decimal separator, whatever the locale, so these
            ' numbers stay valid SQL literals.
            g_Comando = g_Comando & "" & Str(Quantita) & ","
            g_Comando = g_Comando & "" & Str(ListinoArticolo) & ","
            g_Comando = g_Comando & "@ScontoTEXT,"
            CommandR.Parameters.AddWithValue("@ScontoTEXT", TestoPerDB(Righe.Rows(i).Cells(6).Value))

            ' A discount of zero is stored as NULL, not 0. The same rule applies to Sconto2,
            ' commission and evaded quantity.
            If Sconto1 <> 0 Then
                g_Comando = g_Comando & "" & Str(Sconto1) & ","
            Else
                g_Comando = g_Comando & "Null,"
            End If
            If Sconto2 <> 0 Then
                g_Comando = g_Comando & "" & Str(Sconto2) & ","
            Else
                g_Comando = g_Comando & "Null,"
            End If

            g_Comando = g_Comando & "@CodiceIva,"
            CommandR.Parameters.AddWithValue("@CodiceIva", TestoPerDB(Righe.Rows(i).Cells(9).Value))
            g_Comando = g_Comando & "" & Str(ValoreIvaSpese) & ","
            g_Comando = g_Comando & "" & Str(PrezzoUnitario) & ","
            g_Comando = g_Comando & "" & ConvertiTrueFalse(Righe.Rows(i).Cells(NumColRitenuta).Value) & ","
            g_Comando = g_Comando & "" & Val(Righe.Rows(i).Cells(NumColArticolo).Value) & ","
            ' Each of the five stock-movement columns (unload, load, commit, order for customer,
            ' order to supplier) gets the row quantity when its checkbox is ticked, and 0
            ' otherwise.
            If Scarica.Checked = True Then
                g_Comando = g_Comando & "" & Str(Quantita) & ","
            Else
                g_Comando = g_Comando & "0,"
            End If
            If Carica.Checked = True Then
                g_Comando = g_Comando & "" & Str(Quantita) & ","
            Else
                g_Comando = g_Comando & "0,"
            End If
            If Impegna.Checked = True Then
                g_Comando = g_Comando & "" & Str(Quantita) & ","
            Else
                g_Comando = g_Comando & "0,"
            End If
            If OrdinaPerCliente.Checked = True Then
                g_Comando = g_Comando & "" & Str(Quantita) & ","
            Else
                g_Comando = g_Comando & "0,"
            End If
            If OrdinaAFornitore.Checked = True Then
                g_Comando = g_Comando & "" & Str(Quantita) & ","
            Else
                g_Comando = g_Comando & "0,"
            End If

            g_Comando = g_Comando & "@CodiceAnagrafica,"
            CommandR.Parameters.AddWithValue("@CodiceAnagrafica", TestoPerDB(CodiceAnagrafica.Text))
            ' TotaleIva takes the row's VAT amount and TotaleIvato its gross amount. The same two
            ' values are written again to Iva and Ivato further down.
            g_Comando = g_Comando & "" & Str(ValoreIva) & ","
            g_Comando = g_Comando & "" & Str(TotaleIva) & ","

            ' When agents are not in use, code and name are written as empty strings and the
            ' commission percentage as NULL. Either way the column count stays the same.
            If g_EsistenzaAgenti = True And Agenti.Checked = True Then
                g_Comando = g_Comando & "@CodiceAgente,"
                CommandR.Parameters.AddWithValue("@CodiceAgente", TestoPerDB(CodiceAgente.Text))
                g_Comando = g_Comando & "@Agente,"
                CommandR.Parameters.AddWithValue("@Agente", TestoPerDB(Agente.Text))
                If ProvvigioneAgente <> 0 Then
                    g_Comando = g_Comando & "" & Str(ProvvigioneAgente) & ", "
                Else
                    g_Comando = g_Comando & "NULL, "
                End If
            Else
                g_Comando = g_Comando & "'',"
                g_Comando = g_Comando & "'',"
                g_Comando = g_Comando & "NULL, "
            End If

            g_Comando = g_Comando & "@Cap,"
            CommandR.Parameters.AddWithValue("@Cap", TestoPerDB(Cap.Text))
            g_Comando = g_Comando & "@Comune,"
            CommandR.Parameters.AddWithValue("@Comune", TestoPerDB(Comune.Text))
            g_Comando = g_Comando & "@Provincia, "
            CommandR.Parameters.AddWithValue("@Provincia", TestoPerDB(Provincia.Text))

            If g_EsistenzaAgenti = True And Agenti.Checked = True Then
                If IvaInclusa.Checked <> True Then
                    ' The commission amount is the percentage of the row total when prices exclude
                    ' VAT, and of the taxable amount when they include it. For example, a total of
                    ' 200 at 5% gives 10. A result of zero becomes NULL.
                    If (PrezzoUnitario / 100 * ProvvigioneAgente <> 0) Then
                        g_Comando = g_Comando & "" & Str(PrezzoUnitario / 100 * ProvvigioneAgente) & ", "
                    Else
                        g_Comando = g_Comando & "NULL, "
                    End If
                Else
                    If ConvertiInNumero(ImportoIva / 100 * ProvvigioneAgente) <> 0 Then
                        g_Comando = g_Comando & "" & Str(ImportoIva / 100 * ProvvigioneAgente) & ", "
                    Else
                        g_Comando = g_Comando & "NULL, "
                    End If
                End If
            Else
                g_Comando = g_Comando & "NULL, "
            End If

            g_Comando = g_Comando & "@Seriale, "
            ' The serial is trimmed and cut to its first 50 characters.
            If Len(Righe.Rows(i).Cells(NumColSeriale).FormattedValue) > 50 Then
                CommandR.Parameters.AddWithValue("@Seriale", Mid(Trim(TestoPerDB(Righe.Rows(i).Cells(NumColSeriale).FormattedValue)), 1, 50))
            Else
                CommandR.Parameters.AddWithValue("@Seriale", Trim(TestoPerDB(Righe.Rows(i).Cells(NumColSeriale).FormattedValue)))
            End If

            ' Boolean.GetHashCode gives 1 for True and 0 for False, so the checkbox is stored as 1
            ' or 0.
            g_Comando = g_Comando & "" & ModelloX.Checked.GetHashCode & ", "

            g_Comando = g_Comando & "" & Str(ImportoIva) & ","
            g_Comando = g_Comando & "" & Str(ValoreIva) & ","
            g_Comando = g_Comando & "" & Str(TotaleIva) & ","

            g_Comando = g_Comando & "@Descrizione255, "
            ' Descrizione255 keeps the first 255 characters of the displayed description.
            ' DescrizioneRTF below gets the cell's raw value.
            CommandR.Parameters.AddWithValue("@Descrizione255", Mid(TestoPerDB(Righe.Rows(i).Cells(1).FormattedValue), 1, 255))
            g_Comando = g_Comando & "@CodiceMagazzino, "
            CommandR.Parameters.AddWithValue("@CodiceMagazzino", Mid(TestoPerDB(Righe.Rows(i).Cells(NumColCodiceMagazzino).FormattedValue), 1, 2))
            g_Comando = g_Comando & "@NumeroLotto, "
            CommandR.Parameters.AddWithValue("@NumeroLotto", TestoPerDB(Righe.Rows(i).Cells(NumColNumeroLotto).FormattedValue))

            ' The lot expiry is written as a quoted MySQL date only when IsDateCris accepts the
            ' cell text. Anything else becomes NULL.
            If IsDateCris(Righe.Rows(i).Cells(NumColScadenzaLotto).FormattedValue) Then
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Righe.Rows(i).Cells(NumColScadenzaLotto).FormattedValue)) & "', "
            Else
                g_Comando = g_Comando & "Null, "
            End If

            g_Comando = g_Comando & "@DescrizioneRTF,"
            CommandR.Parameters.AddWithValue("@DescrizioneRTF", TestoPerDB(Righe.Rows(i).Cells(1).Value))

            If ConvertiInNumero(Righe.Rows(i).Cells(NumColEvaso).FormattedValue) > 0 Then
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Righe.Rows(i).Cells(NumColEvaso).FormattedValue)) & ", "
            Else
                g_Comando = g_Comando & "Null, "
            End If
            ' Enasarco is the last column, so no comma follows before the closing parenthesis.
            g_Comando = g_Comando & "" & ConvertiTrueFalse(Righe.Rows(i).Cells(NumColEnasarco).Value) & " "
            g_Comando = g_Comando & ");"
            CommandR.CommandText = g_Comando
            CommandR.Connection = ConnessioneDB
            CommandR.ExecuteNonQuery()
            CommandR.Dispose()

            ' The deduction percentage goes into the form-level field and is overwritten on every
            ' row and again for the expense amounts.
            PercentualeDetrazione = TrovaPercentualeDetrazioneCodiceIva(CodiceIva)

            ' Deductible VAT is base × rate% × deduction%. For example, a base of 100 at 22% with
            ' 50% deduction adds 100/100*22/100*50 = 11. The base is the row total, or the taxable
            ' amount when VAT is included.
            If IvaInclusa.Checked <> True Then
                TotaleIvaACreditoDebito = TotaleIvaACreditoDebito + (PrezzoUnitario / 100 * ValoreIvaSpese / 100 * PercentualeDetrazione)
            Else
                TotaleIvaACreditoDebito = TotaleIvaACreditoDebito + (ImportoIva / 100 * ValoreIvaSpese / 100 * PercentualeDetrazione)
            End If

            ' Article prices are pushed only when the option is both visible and ticked, and only
            ' for rows with a non-negative list price.
            If AggiornaPrezziArticoli.Visible = True And AggiornaPrezziArticoli.Checked = True And ListinoArticolo >= 0 Then
                If Not g_AggiornaAcquisto Then
                Else
                    ' The new price starts at the list price. A non-zero percentage markup is
                    ' applied to it, and a non-zero fixed markup then replaces that result rather
                    ' than adding to it. For example, list 10 with 20% gives 12; if a fixed markup
                    ' of 3 is also set, the result is 13.
                    NuovoPrezzo = ListinoArticolo
                    If Not g_PercentualeRicaricoAcquisto = 0 Then
                        NuovoPrezzo = ListinoArticolo + ListinoArticolo / 100 * g_PercentualeRicaricoAcquisto
                    End If
                    If Not g_PrezzoRicaricoAcquisto = 0 Then
                        NuovoPrezzo = ListinoArticolo + g_PrezzoRicaricoAcquisto
                    End If

                    AggiornaPrezziArticolo(CodiceArticolo, "Acquisto", NuovoPrezzo, Sconto, Sconto1, Sconto2, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    CreateOModificateSchedeArticoliInDocumento = True
                End If

                If Not g_AggiornaVendita1 Then
                Else
                    NuovoPrezzo = ListinoArticolo
                    If Not g_PercentualeRicaricoVendita1 = 0 Then
                        NuovoPrezzo = ListinoArticolo + ListinoArticolo / 100 * g_PercentualeRicaricoVendita1
                    End If
                    If Not g_PrezzoRicaricoVendita1 = 0 Then
                        NuovoPrezzo = ListinoArticolo + g_PrezzoRicaricoVendita1
                    End If
                    ' For documents from third parties, the sale price is passed already
                    ' discounted through CalcolaSconto, with the numeric discounts passed as zero.
                    If DaTerzi.Checked = True Then
                        AggiornaPrezziArticolo(CodiceArticolo, "Vendita1", CalcolaSconto(NuovoPrezzo, Sconto1, Sconto2), "", 0, 0, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    Else
                        AggiornaPrezziArticolo(CodiceArticolo, "Vendita1", NuovoPrezzo, Sconto, Sconto1, Sconto2, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    End If
                    CreateOModificateSchedeArticoliInDocumento = True
                End If

                If Not g_AggiornaVendita2 Then
                Else
                    NuovoPrezzo = ListinoArticolo
                    If Not g_PercentualeRicaricoVendita2 = 0 Then
                        NuovoPrezzo = ListinoArticolo + ListinoArticolo / 100 * g_PercentualeRicaricoVendita2
                    End If
                    If Not g_PrezzoRicaricoVendita2 = 0 Then
                        NuovoPrezzo = ListinoArticolo + g_PrezzoRicaricoVendita2
                    End If
                    If DaTerzi.Checked = True Then
                        AggiornaPrezziArticolo(CodiceArticolo, "Vendita2", CalcolaSconto(NuovoPrezzo, Sconto1, Sconto2), "", 0, 0, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    Else
                        AggiornaPrezziArticolo(CodiceArticolo, "Vendita2", NuovoPrezzo, Sconto, Sconto1, Sconto2, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    End If
                    CreateOModificateSchedeArticoliInDocumento = True
                End If

                If Not g_AggiornaVendita3 Then
                Else
                    NuovoPrezzo = ListinoArticolo
                    If Not g_PercentualeRicaricoVendita3 = 0 Then
                        NuovoPrezzo = ListinoArticolo + ListinoArticolo / 100 * g_PercentualeRicaricoVendita3
                    End If
                    If Not g_PrezzoRicaricoVendita3 = 0 Then
                        NuovoPrezzo = ListinoArticolo + g_PrezzoRicaricoVendita3
                    End If
                    If DaTerzi.Checked = True Then
                        AggiornaPrezziArticolo(CodiceArticolo, "Vendita3", CalcolaSconto(NuovoPrezzo, Sconto1, Sconto2), Sconto, 0, 0, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    Else
                        AggiornaPrezziArticolo(CodiceArticolo, "Vendita3", NuovoPrezzo, Sconto, Sconto1, Sconto2, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    End If
                    CreateOModificateSchedeArticoliInDocumento = True
                End If

                If Not g_AggiornaVendita4 Then
                Else
                    NuovoPrezzo = ListinoArticolo
                    If Not g_PercentualeRicaricoVendita4 = 0 Then
                        NuovoPrezzo = ListinoArticolo + ListinoArticolo / 100 * g_PercentualeRicaricoVendita4
                    End If
                    If Not g_PrezzoRicaricoVendita4 = 0 Then
                        NuovoPrezzo = ListinoArticolo + g_PrezzoRicaricoVendita4
                    End If
                    If DaTerzi.Checked = True Then
                        AggiornaPrezziArticolo(CodiceArticolo, "Vendita4", CalcolaSconto(NuovoPrezzo, Sconto1, Sconto2), "", 0, 0, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    Else
                        AggiornaPrezziArticolo(CodiceArticolo, "Vendita4", NuovoPrezzo, Sconto, Sconto1, Sconto2, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    End If
                    CreateOModificateSchedeArticoliInDocumento = True
                End If

                If Not g_AggiornaVendita5 Then
                Else
                    NuovoPrezzo = ListinoArticolo
                    If Not g_PercentualeRicaricoVendita5 = 0 Then
                        NuovoPrezzo = ListinoArticolo + ListinoArticolo / 100 * g_PercentualeRicaricoVendita5
                    End If
                    If Not g_PrezzoRicaricoVendita5 = 0 Then
                        NuovoPrezzo = ListinoArticolo + g_PrezzoRicaricoVendita5
                    End If
                    If DaTerzi.Checked = True Then
                        AggiornaPrezziArticolo(CodiceArticolo, "Vendita5", CalcolaSconto(NuovoPrezzo, Sconto1, Sconto2), "", 0, 0, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    Else
                        AggiornaPrezziArticolo(CodiceArticolo, "Vendita5", NuovoPrezzo, Sconto, Sconto1, Sconto2, ValoreIvaSpese, IvaInclusa.Checked, CodiceAnagrafica.Text)
                    End If
                    CreateOModificateSchedeArticoliInDocumento = True
                End If

                ' Runs after the per-list updates so any composite article built from this code
                ' can reflect the new prices.
                AggiornaPrezzoArticoloComposto(CodiceArticolo)
            End If

            ' Articles that move stock and have a non-negative list price are queued once in the
            ' realignment table. The Select on Codice avoids adding duplicates.
            If ArticoloCheNonMovimentaMagazzino(CodiceArticolo) = False And ListinoArticolo >= 0 Then
                RigheArticoliDaRiallinare = DataTableArticoliDaImpostareComeDaRiallinare.Select("Codice = '" & ConvertiInStringa(CodiceArticolo) & "'")
                If RigheArticoliDaRiallinare.Count = 0 Then DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(CodiceArticolo)
            End If
        Next

        ' The expense amount adds its own deductible VAT using its VAT code. When VAT is included,
        ' the VAT part is the amount minus what SottraiIva returns for it, scaled by the deduction
        ' percentage.
        If Trim(ImportoSpese.Text) <> "" Then
            ImportoIva = ConvertiInNumero(ImportoSpese.Text)
            ValoreIvaSpese = ConvertiInNumero(TrovaValoreCodiceIva(ConvertiInStringa(IvaSpese.Text)))
            PercentualeDetrazione = TrovaPercentualeDetrazioneCodiceIva(ConvertiInStringa(IvaSpese.Text))
            If IvaInclusa.Checked <> True Then
                TotaleIvaACreditoDebito = TotaleIvaACreditoDebito + (ImportoIva / 100 * ValoreIvaSpese / 100 * PercentualeDetrazione)
            Else
                TotaleIvaACreditoDebito = TotaleIvaACreditoDebito + ((ImportoIva - SottraiIva(ImportoIva, ValoreIvaSpese)) / 100 * PercentualeDetrazione)
            End If
        End If

        ' The collection fee follows the same rule as the expenses, using its own amount and VAT
        ' code.
        If Trim(ImportoSpeseIncasso.Text) <> "" Then
            SpeseIncasso = ConvertiInNumero(ImportoSpeseIncasso.Text)
            ValoreIvaSpeseIncasso = ConvertiInNumero(TrovaValoreCodiceIva(ConvertiInStringa(CodiceIvaSpeseIncasso.Text)))
            PercentualeDetrazione = TrovaPercentualeDetrazioneCodiceIva(ConvertiInStringa(CodiceIvaSpeseIncasso.Text))
            If IvaInclusa.Checked <> True Then
                TotaleIvaACreditoDebito = TotaleIvaACreditoDebito + (SpeseIncasso / 100 * ValoreIvaSpeseIncasso / 100 * PercentualeDetrazione)
            Else
                TotaleIvaACreditoDebito = TotaleIvaACreditoDebito + ((SpeseIncasso - SottraiIva(SpeseIncasso, ValoreIvaSpeseIncasso)) / 100 * PercentualeDetrazione)
            End If
        End If

        ' These run only after all rows are inserted and the VAT total is complete.
        SalvaGrigliaAltriDati()
        AggiornaTabellaMovimentiArticoli()
    End Sub

    ''' <summary>
    ''' Gives an empty string for Nothing or DBNull, so bound parameters always receive text, never
    ''' a null.
    ''' </summary>
    Private Shared Function TestoPerDB(ByVal Valore As Object) As String
        If Valore Is Nothing OrElse IsDBNull(Valore) Then Return ""
        Return Valore.ToString()
    End Function

End Class
