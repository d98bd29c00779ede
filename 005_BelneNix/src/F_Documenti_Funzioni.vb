' Loads a document's rows from TabellaRighe into the Righe grid, and creates lot records for lot
' numbers typed into that grid that are not yet known. CaricaRighe reads the rows of the document
' whose index is in Indice and turns database values into display text. It then rebuilds the VAT
' grid and queues stock-moving article codes in DataTableArticoliDaImpostareComeDaRiallinare.
' CreaLotti reads the same grid columns back, checks each lot number against the document date,
' and joins the needed inserts into one batch. Both methods share the NumCol column indexes and
' run their commands on ConnessioneDB.
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rows are added in the order of the row index, and each is written by position, with Riga
    ''' counting from 0. Zero numbers are shown as blank cells rather than as "0".
    ''' </summary>
    Sub CaricaRighe()
        Dim Riga As Integer

        Dim MyCmd As New MySqlCommand
        Dim MyRd As MySqlDataReader
        Dim sql As String

        ' Stays True for the whole load, so the repeated-article check is skipped while rows are
        ' filled in, and is reset at the end.
        NonFareControlloEsistenzaArticoloRipetuto = True

        ' Shrinks the grid back to a single row, so loading the same document again does not add
        ' its rows after the old ones.
        Righe.RowCount = 1


        ' Val turns a blank or non-numeric Indice into 0, which reads rows for document index 0.
        sql = "Select * FROM TabellaRighe where IndiceDocumento = " & Val(Indice.Text) & " order by indice "

        MyCmd.CommandText = sql

        MyCmd.Connection = ConnessioneDB


        MyRd = MyCmd.ExecuteReader

        Riga = 0

        If MyRd.HasRows = True Then
            Do While MyRd.Read()
                Righe.Rows.Add()


                Righe.Rows(Riga).Cells(0).Value = MyRd("Codice")
                Righe.Rows(Riga).Cells(1).Value = MyRd("Descrizione")
                Righe.Rows(Riga).Cells(2).Value = MyRd("UM")

                ' Qta is formatted first and then tested. For example, a stored 0 with
                ' DecimaliQtaDocumento = 2 becomes "0,00" or "0.00", CDbl gives 0, and the cell is
                ' cleared. A NULL is also cleared.
                If IsDBNull(MyRd("Qta")) = False Then
                    Righe.Rows(Riga).Cells(3).Value = FormatNumber(MyRd("Qta"), DecimaliQtaDocumento)
                    If CDbl(Righe.Rows(Riga).Cells(3).Value) = 0 Then
                        Righe.Rows(Riga).Cells(3).Value = ""
                    End If
                Else
                    Righe.Rows(Riga).Cells(3).Value = ""
                End If
                If IsDBNull(MyRd("PrezzoUnitario")) = False Then
                    Righe.Rows(Riga).Cells(4).Value = FormatNumber(MyRd("PrezzoUnitario"), DecimaliPrezzoDocumento)
                    If CDbl(Righe.Rows(Riga).Cells(4).Value) = 0 Then
                        Righe.Rows(Riga).Cells(4).Value = ""
                    End If
                Else
                    Righe.Rows(Riga).Cells(4).Value = ""
                End If


                ' Unlike Qta and price, the raw value is stored and the zero test reads
                ' FormattedValue, so the cell's own display format decides what CDbl parses.
                If IsDBNull(MyRd("PercentualeProvvigioneAgente")) = False Then
                    Righe.Rows(Riga).Cells(5).Value = MyRd("PercentualeProvvigioneAgente")
                    If CDbl(Righe.Rows(Riga).Cells(5).FormattedValue) = 0 Then
                        Righe.Rows(Riga).Cells(5).Value = ""
                    End If
                Else
                    Righe.Rows(Riga).Cells(5).Value = ""
                End If

                ' ScontoTEXT is copied as it is and never blanked on zero, unlike the numeric
                ' discounts Sconto1 and Sconto2 below.
                If IsDBNull(MyRd("ScontoTEXT")) = False Then
                    Righe.Rows(Riga).Cells(6).Value = MyRd("ScontoTEXT")

                Else
                    Righe.Rows(Riga).Cells(6).Value = ""
                End If

                If IsDBNull(MyRd("Sconto1")) = False Then
                    Righe.Rows(Riga).Cells(7).Value = MyRd("Sconto1")
                    If CDbl(Righe.Rows(Riga).Cells(7).Value) = 0 Then
                        Righe.Rows(Riga).Cells(7).Value = ""
                    End If
                Else
                    Righe.Rows(Riga).Cells(7).Value = ""
                End If
                If IsDBNull(MyRd("Sconto2")) = False Then
                    Righe.Rows(Riga).Cells(8).Value = MyRd("Sconto2")
                    If CDbl(Righe.Rows(Riga).Cells(8).Value) = 0 Then
                        Righe.Rows(Riga).Cells(8).Value = ""
                    End If
                Else
                    Righe.Rows(Riga).Cells(8).Value = ""
                End If

                Righe.Rows(Riga).Cells(9).Value = MyRd("CodiceIva")

                If IsDBNull(MyRd("Totale")) = False Then
                    Righe.Rows(Riga).Cells(NumColPrezzoTotale).Value = FormatNumber(MyRd("Totale"), g_DecimaliValuta)
                    If CDbl(Righe.Rows(Riga).Cells(NumColPrezzoTotale).Value) = 0 Then
                        Righe.Rows(Riga).Cells(NumColPrezzoTotale).Value = ""
                    End If
                Else
                    Righe.Rows(Riga).Cells(NumColPrezzoTotale).Value = ""
                End If

                ' Ritenuta goes through Converti10 with no NULL check of its own, unlike Enasarco
                ' below, which falls back to False on NULL.
                Righe.Rows(Riga).Cells(NumColRitenuta).Value = Converti10(MyRd("Ritenuta"))

                If IsDBNull(MyRd("TotaleEvasi")) = False Then
                    Righe.Rows(Riga).Cells(NumColEvaso).Value = FormatNumber(MyRd("TotaleEvasi"), DecimaliQtaDocumento)
                Else
                    Righe.Rows(Riga).Cells(NumColEvaso).Value = ""
                End If

                Righe.Rows(Riga).Cells(NumColArticolo).Value = MyRd("Articolo")

                Righe.Rows(Riga).Cells(NumColScarica).Value = MyRd("Scarica")
                Righe.Rows(Riga).Cells(NumColCarica).Value = MyRd("Carica")

                Righe.Rows(Riga).Cells(16).Value = MyRd("Impegna")

                Righe.Rows(Riga).Cells(NumColOrdinaPerCliente).Value = MyRd("OrdinaPerCliente")
                Righe.Rows(Riga).Cells(NumColOrdinaAFornitore).Value = MyRd("OrdinaAFornitore")

                Righe.Rows(Riga).Cells(NumColSeriale).Value = MyRd("Seriale")

                If IsDBNull(MyRd("Imponibile")) = False Then
                    Righe.Rows(Riga).Cells(NumColImponibile).Value = MyRd("Imponibile")
                Else
                    Righe.Rows(Riga).Cells(NumColImponibile).Value = ""
                End If

                If IsDBNull(MyRd("Iva")) = False Then
                    Righe.Rows(Riga).Cells(NumColIva).Value = MyRd("Iva")
                Else
                    Righe.Rows(Riga).Cells(NumColIva).Value = ""
                End If

                If IsDBNull(MyRd("Ivato")) = False Then
                    Righe.Rows(Riga).Cells(NumColIvato).Value = MyRd("Ivato")
                Else
                    Righe.Rows(Riga).Cells(NumColIvato).Value = ""
                End If


                ' The warehouse cell shows the code and its description joined by " - ", for
                ' example "01 - " followed by what TrovaDescrizioneCodiceMagazzino returns for
                ' "01".
                If MyRd("CodiceMagazzino") <> "" Then
                    Righe.Rows(Riga).Cells(NumColCodiceMagazzino).Value = MyRd("CodiceMagazzino") & " - " & TrovaDescrizioneCodiceMagazzino(MyRd("CodiceMagazzino"))
                Else
                    Righe.Rows(Riga).Cells(NumColCodiceMagazzino).Value = ""
                End If

                If MyRd("NumeroLotto") <> "" Then
                    Righe.Rows(Riga).Cells(NumColNumeroLotto).Value = MyRd("NumeroLotto")
                Else
                    Righe.Rows(Riga).Cells(NumColNumeroLotto).Value = ""
                End If


                ' The expiry is only copied when it is not NULL.
                If IsDBNull(MyRd("ScadenzaLotto")) = False Then
                    ' A stored expiry that IsDateCris rejects is shown as blank.
                    If IsDateCris(MyRd("ScadenzaLotto")) = True Then
                        Righe.Rows(Riga).Cells(NumColScadenzaLotto).Value = MyRd("ScadenzaLotto")
                    Else
                        Righe.Rows(Riga).Cells(NumColScadenzaLotto).Value = ""
                    End If
                Else
                    Righe.Rows(Riga).Cells(NumColScadenzaLotto).Value = ""
                End If


                ' A NULL Enasarco leaves the checkbox-style cell False instead of blank.
                If IsDBNull(MyRd("Enasarco")) = False Then
                    Righe.Rows(Riga).Cells(NumColEnasarco).Value = Converti10(MyRd("Enasarco"))
                Else
                    Righe.Rows(Riga).Cells(NumColEnasarco).Value = False
                End If

                ' Called once the row is complete, so the colouring can read the evaded quantity
                ' that was just written.
                ColoraFontCellaEvasi(Riga)

                ' The test reads the unit-price cell after it was blanked on zero, so the result
                ' for a zero price depends on what ConvertiInNumero returns for an empty string.
                If Not (ArticoloCheNonMovimentaMagazzino(MyRd("Codice"))) And ConvertiInNumero(Righe.Rows(Riga).Cells(4).FormattedValue) >= 0 Then
                    DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(MyRd("Codice"))
                End If

                Riga = Riga + 1
            Loop
        End If
        MyRd.Close()

        Righe.ClearSelection()

        ' The VAT summary is computed only after all rows are in the grid and the reader is
        ' closed.
        CompilaGrigliaIva()

        NonFareControlloEsistenzaArticoloRipetuto = False

    End Sub

    ''' <summary>
    ''' Only rows with a lot number that ControllaNumeroLotto reports as "NonTrovato" are inserted,
    ''' and only while CreaAutomaticamenteLotto is checked and the row's article flag is 1. All
    ''' inserts run as one batched command at the end.
    ''' </summary>
    Sub CreaLotti()

        Dim MyCmd As New MySqlCommand
        Dim sql As String
        Dim sqlLotti As String = ""
        Dim Controllo As String
        Dim Scadenza As String
        ' A grid with a single row is skipped entirely.
        If Righe.RowCount > 1 Then
            For Riga As Integer = 0 To Righe.RowCount - 1
                If Trim(Righe.Rows(Riga).Cells(NumColNumeroLotto).FormattedValue) <> "" Then
                    ' The lookup is passed the lot number, 0, the trimmed article code and the
                    ' document date, and DateValue requires DataDocumento to hold a valid date.
                    Controllo = ControllaNumeroLotto(Trim(Righe.Rows(Riga).Cells(NumColNumeroLotto).FormattedValue), 0, Trim(ConvertiInStringa(Righe.Rows(Riga).Cells(0).FormattedValue)), DateValue(DataDocumento.Text))
                    If Controllo = "NonTrovato" And CreaAutomaticamenteLotto.Checked = True And Righe.Rows(Riga).Cells(NumColArticolo).Value = 1 Then
                        sql = "INSERT INTO TabellaLotti (IndiceArticoloAssociato, CodiceArticoloAssociato, NumeroLotto, ScadenzaLotto, Attivo) "
                        sql = sql & "VALUES ("
                        ' The article index is written into the SQL as a number, and Val gives 0
                        ' if the lookup returns nothing numeric.
                        sql = sql & "" & Val(TrovaIndiceArticoloDaCodice(Trim(ConvertiInStringa(Righe.Rows(Riga).Cells(0).FormattedValue)))) & ", "
                        ' Parameter names carry the row number, for example @CodiceArticolo3 and
                        ' @NumeroLotto3, so that several INSERTs in the same batch can share one
                        ' command without name clashes.
                        sql = sql & "@CodiceArticolo" & Riga & ", "
                        MyCmd.Parameters.AddWithValue("@CodiceArticolo" & Riga, Trim(ConvertiInStringa(Righe.Rows(Riga).Cells(0).FormattedValue)))
                        sql = sql & "@NumeroLotto" & Riga & ", "
                        MyCmd.Parameters.AddWithValue("@NumeroLotto" & Riga, Trim(ConvertiInStringa(Righe.Rows(Riga).Cells(NumColNumeroLotto).FormattedValue)))
                        If IsDateCris(Righe.Rows(Riga).Cells(NumColScadenzaLotto).FormattedValue) Then
                            ' A valid expiry is written as a quoted literal in the format
                            ' ConvertiInDataPerDBMySQL produces, and any other value becomes NULL.
                            sql = sql & "'" & ConvertiInDataPerDBMySQL(DateValue(Righe.Rows(Riga).Cells(NumColScadenzaLotto).FormattedValue)) & "', "
                        Else
                            sql = sql & "Null, "
                        End If
                        sql = sql & "1 "
                        sql = sql & ")"
                        ' Each statement ends with ";". For example, lots on rows 0 and 2 give two
                        ' INSERTs in one string, bound to the parameters of rows 0 and 2.
                        sqlLotti = sqlLotti & sql & ";"
                        If IsDateCris(Righe.Rows(Riga).Cells(NumColScadenzaLotto).FormattedValue) Then
                            Scadenza = DateValue(Righe.Rows(Riga).Cells(NumColScadenzaLotto).FormattedValue)
                        Else
                            Scadenza = ""
                        End If



                        ' The new lot is also added to the in-memory TabellaLotti with index 0,
                        ' the lot number, the expiry text (empty if invalid), 1, 0 and the article
                        ' code.
                        DataSetGenericoDiAppoggio.Tables("TabellaLotti").Rows.Add(0, Trim(ConvertiInStringa(Righe.Rows(Riga).Cells(NumColNumeroLotto).FormattedValue)), Scadenza, 1, 0, Trim(ConvertiInStringa(Righe.Rows(Riga).Cells(0).FormattedValue)))
                    End If

                End If

            Next
        End If


        ' Nothing is executed when no row needed a lot, and the single command carries every
        ' parameter added in the loop.
        If sqlLotti <> "" Then
            MyCmd.CommandText = sqlLotti
            MyCmd.Connection = ConnessioneDB
            MyCmd.ExecuteNonQuery()
            MyCmd.Dispose()
        End If


    End Sub
End Class
