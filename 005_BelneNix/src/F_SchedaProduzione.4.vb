' Two routines of a production-sheet form rebuild the database rows tied to the current sheet,
' which is identified by the numeric value of Indice.Text. SalvaArticoli replaces the sheet's
' component rows with the bill-of-materials lines of the article being produced, scaled by the
' quantity to produce. ImpegnaArticoli replaces the sheet's stock-commitment movements with one
' per row of GrigliaComponenti. Both follow the same pattern: delete the sheet's existing rows,
' build one string of semicolon-separated INSERT statements, and send it in a single
' ExecuteNonQuery on ConnessioneDB. Each statement is built in the shared g_Comando field before
' it is appended.
Imports MySql.Data.MySqlClient
Partial Public Class F_SchedaProduzione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds TabellaAssociataSchedaProduzione for this sheet from TabellaDistintaBase, reading
    ''' unit cost, price and stock for each component while the rows are built.
    ''' </summary>
    Public Sub SalvaArticoli()

        Dim Comando As New MySqlCommand
        Dim ValCostoMateriePrime As Double
        Dim Insert As String


        ' A sheet whose status is "Produzione Effettuata" while the status group box is visible
        ' keeps its saved components unchanged. Both conditions must hold.
        If StatoSchedaProduzione.Text = "Produzione Effettuata" And GroupBoxStatoSchedaPrenotazione.Visible = True Then
            Exit Sub
        End If

        ValCostoMateriePrime = 0
        Insert = ""

        ' Deleting first makes saving repeatable, so saving the same sheet twice does not
        ' duplicate component rows.
        g_Comando = "DELETE FROM TabellaAssociataSchedaProduzione WHERE IndiceAssociatoSchedaProduzione = " & Val(Indice.Text) & ""

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()

        Comando.Dispose()

        ' The join gives each bill-of-materials line of CodiceArticoloDaProdurre together with its
        ' article record, in the order set by Ordinamento.
        g_Comando = "Select * from TabellaDistintaBase INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaDistintaBase.CodiceArticolo where CodiceArticoloComposto = '" & ConvertiInStringa(CodiceArticoloDaProdurre.Text) & "' ORDER BY Ordinamento "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        ' The generated INSERTs are only collected while this reader is open and are executed once
        ' it has been closed.
        Dim Riga As MySqlDataReader = Comando.ExecuteReader

        If Riga.HasRows Then

            Do While Riga.Read()

                ' The component's purchase price is its unit cost, used for both the unit and the
                ' total purchase-price columns.
                ValCostoMateriePrime = ConvertiInNumero(TrovaDatiArticolo(Riga("CodiceArticolo"), "PrezzoAcquisto"))

                ' For lot-managed components, with UnaRigaPerUnita checked, one row is written per
                ' unit. For example, 2 per product times 3 to produce loops 6 times, writing six
                ' rows of quantity 1.
                If ArticoloConLotti(Riga("CodiceArticolo")) And UnaRigaPerUnita.Checked Then

                    For i As Object = 1 To Riga.Item("QuantitaArticolo") * ConvertiInNumero(QuantitaArticoloDaProdurre.Text)

                        g_Comando = "INSERT INTO TabellaAssociataSchedaProduzione (IndiceAssociatoSchedaProduzione, IndiceArticolo, CodiceArticolo, DescrizioneArticolo, UMArticolo, QuantitaArticolo, TotaleQuantitaArticolo, PrezzoArticolo, PrezzoAcquistoArticolo, Giacenza, TotalePrezzoAcquistoArticolo, CodiceIvaArticolo, CodiceMagazzino, ArticoloNonMovimentaMagazzino) "
                        g_Comando = g_Comando & "VALUES ("
                        g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
                        g_Comando = g_Comando & "" & Riga.Item("IndiceArticolo") & ", "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(Riga.Item("CodiceArticolo")) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(Riga.Item("DescrizioneArticolo")) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(Riga.Item("UMArticolo")) & "', "
                        g_Comando = g_Comando & "1,"
                        g_Comando = g_Comando & "1,"
                        ' The price source depends on the produced article. "Manuali" takes the
                        ' price stored on the bill-of-materials line. Anything else looks the
                        ' price up from the component code and the line's Listino.
                        If TrovaDatiArticolo(ConvertiInStringa(CodiceArticoloDaProdurre.Text), "TipologiaPrezziDistinta") = "Manuali" Then
                            g_Comando = g_Comando & "" & Str(Riga.Item("PrezzoArticolo")) & ", "
                        Else
                            g_Comando = g_Comando & "" & Str(TrovaPrezzoArticoloDaCodice(ConvertiInStringa(Riga.Item("CodiceArticolo")), ConvertiInStringa(Riga.Item("Listino")), False, "")) & ", "
                        End If

                        g_Comando = g_Comando & "" & Str(ValCostoMateriePrime) & ", "
                        ' The stock column counts down per unit. With stock 3, rows i=1..5 get 3,
                        ' 2, 1. From there the Else branch gives stock minus i, so the values are
                        ' -1, -2.
                        If (TrovaGiacenzaArticoloMagazzino(Riga.Item("CodiceArticolo"), CodiceMagazzino.Text) - i + 1) > 0 Then
                            g_Comando = g_Comando & "" & Str(TrovaGiacenzaArticoloMagazzino(Riga.Item("CodiceArticolo"), CodiceMagazzino.Text) - i + 1) & ", "
                        Else
                            g_Comando = g_Comando & "" & Str((TrovaGiacenzaArticoloMagazzino(Riga.Item("CodiceArticolo"), CodiceMagazzino.Text) - i)) & ", "
                        End If
                        ' With quantity 1 per row, the total purchase price equals the unit cost.
                        g_Comando = g_Comando & "" & Str(ValCostoMateriePrime) & ", "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(TrovaDatiArticolo(Riga.Item("CodiceArticolo"), "CodiceIva")) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceMagazzino.Text) & "', "
                        ' NonMovimentaMagazzino is written unquoted, as read from the reader.
                        g_Comando = g_Comando & "" & Riga.Item("NonMovimentaMagazzino") & " "
                        g_Comando = g_Comando & "); "
                        Insert = Insert & g_Comando
                    Next

                Else

                    ' Non-split case: one row per bill-of-materials line carrying both the
                    ' per-unit and the total quantity.
                    g_Comando = "INSERT INTO TabellaAssociataSchedaProduzione (IndiceAssociatoSchedaProduzione, IndiceArticolo, CodiceArticolo, DescrizioneArticolo, UMArticolo, QuantitaArticolo, TotaleQuantitaArticolo, PrezzoArticolo, PrezzoAcquistoArticolo, Giacenza, TotalePrezzoAcquistoArticolo, CodiceIvaArticolo, CodiceMagazzino, ArticoloNonMovimentaMagazzino) "
                    g_Comando = g_Comando & "VALUES ("
                    g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
                    g_Comando = g_Comando & "" & Riga.Item("IndiceArticolo") & ", "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Riga.Item("CodiceArticolo")) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Riga.Item("DescrizioneArticolo")) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(Riga.Item("UMArticolo")) & "', "
                    g_Comando = g_Comando & "" & Str(Riga.Item("QuantitaArticolo")) & ","
                    ' The total quantity is quantity per product times quantity to produce, for
                    ' example 2 × 3 = 6.
                    g_Comando = g_Comando & "" & Str(Riga.Item("QuantitaArticolo") * ConvertiInNumero(QuantitaArticoloDaProdurre.Text)) & ","
                    If TrovaDatiArticolo(ConvertiInStringa(CodiceArticoloDaProdurre.Text), "TipologiaPrezziDistinta") = "Manuali" Then
                        g_Comando = g_Comando & "" & Str(Riga.Item("PrezzoArticolo")) & ", "
                    Else
                        g_Comando = g_Comando & "" & Str(TrovaPrezzoArticoloDaCodice(ConvertiInStringa(Riga.Item("CodiceArticolo")), ConvertiInStringa(Riga.Item("Listino")), False, "")) & ", "
                    End If
                    g_Comando = g_Comando & "" & Str(ValCostoMateriePrime) & ", "
                    g_Comando = g_Comando & "" & Str(TrovaGiacenzaArticoloMagazzino(Riga.Item("CodiceArticolo"), CodiceMagazzino.Text)) & ", "
                    ' The total cost is unit cost × quantity to produce × quantity per product.
                    ' For example, 1.5 × 3 × 2 = 9.
                    g_Comando = g_Comando & "" & Str((ValCostoMateriePrime * ConvertiInNumero(QuantitaArticoloDaProdurre.Text)) * Riga.Item("QuantitaArticolo")) & ", "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(TrovaDatiArticolo(Riga.Item("CodiceArticolo"), "CodiceIva")) & "', "
                    g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceMagazzino.Text) & "', "
                    g_Comando = g_Comando & "" & Riga.Item("NonMovimentaMagazzino") & " "
                    g_Comando = g_Comando & "); "
                    Insert = Insert & g_Comando

                End If

            Loop

        End If

        Riga.Close()

        ' An article with no bill-of-materials lines produces no INSERTs. The sheet then keeps no
        ' component rows, because they were already deleted.
        If Insert <> "" Then

            Comando.CommandText = Insert
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()

            Comando.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Rewrites the sheet's 'QuantitaImpegnataProduzione' movements in TabellaMovimentiArticoli
    ''' from GrigliaComponenti, then passes the affected article codes to the stock-realignment
    ''' routines.
    ''' </summary>
    Public Sub ImpegnaArticoli()

        Dim Comando As New MySqlCommand
        Dim RigaDaImpegnare As Integer
        Dim Insert As String

        Insert = ""

        ' The delete is limited to this sheet's index, this movement type and this document type,
        ' so other movements of the same document survive.
        g_Comando = "DELETE FROM TabellaMovimentiArticoli WHERE IndiceDocumento = " & Val(Indice.Text) & " and TipoMovimento = 'QuantitaImpegnataProduzione' and TipoDocumento = '" & ConvertiInStringa(TipoSchedaProduzione.Text) & "'"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()

        Comando.Dispose()

        ' Grid cells are used by position: 3 code, 4 description, 5 unit, 7 quantity, 9 unit
        ' price, 10 VAT code, 12 lot number, 13 lot expiry.
        For RigaDaImpegnare = 0 To GrigliaComponenti.RowCount - 1

            g_Comando = "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, Evaso, DataRiferimentoMovimentoArticoli, CodiceMagazzino, NumeroLotto, ScadenzaLotto, TipoMovimento, DescrizioneDocumento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            ' The creation and modification dates are both set to today, since the rows are always
            ' recreated.
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceSchedaProduzione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TipoSchedaProduzione.Text) & "', "
            g_Comando = g_Comando & "" & Val(NumeroSchedaProduzione.Text) & ", "
            ' The series is left empty. Index 0 and the empty strings that follow fill the
            ' customer/supplier columns, which a production sheet does not supply.
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataSchedaProduzione.Text)) & "', "
            g_Comando = g_Comando & "0, "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(3).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(4).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(5).FormattedValue) & "',"
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(7).FormattedValue)) & ","
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(9).FormattedValue)) & ","
            ' The total price is unit price × quantity, for example 4.5 × 2 = 9.
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(9).FormattedValue) * ConvertiInNumero(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(7).FormattedValue)) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(10).FormattedValue) & "',"
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(TrovaValoreCodiceIva(ConvertiInStringa(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(10).FormattedValue)))) & ","
            ' Scarica and Carica stay NULL while Impegna receives the quantity, so the movement
            ' records only a commitment.
            g_Comando = g_Comando & "" & "null" & ","
            g_Comando = g_Comando & "" & "null" & ","
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(7).FormattedValue)) & ","
            g_Comando = g_Comando & "" & "null" & ","
            g_Comando = g_Comando & "" & "null" & ","
            ' Evaso is written as 0.
            g_Comando = g_Comando & "" & "0" & ","
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimento.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceMagazzino.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(12).FormattedValue) & "', "
            ' A lot expiry is written only when the cell passes IsDateCris; otherwise the column
            ' gets SQL NULL.
            If IsDateCris(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(13).FormattedValue) Then
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(13).FormattedValue)) & "', "
            Else
                g_Comando = g_Comando & "" & "Null" & ", "
            End If
            g_Comando = g_Comando & "'QuantitaImpegnataProduzione', "
            ' The readable description combines code, type, number and sheet date, for example
            ' "CODE - TYPE n° 12 del" followed by the date. DateValue concatenated here is
            ' formatted with the current culture.
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceSchedaProduzione.Text) & " - " & ConvertiInStringa(TipoSchedaProduzione.Text) & " n° " & Val(NumeroSchedaProduzione.Text) & " del " & DateValue(DataSchedaProduzione.Text) & "' "
            g_Comando = g_Comando & ");"

            Insert = Insert & g_Comando

            ' Only articles that move stock are collected, and each code is added at most once.
            If ArticoloCheNonMovimentaMagazzino(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(3).FormattedValue) = False Then
                If ArticoloGiaInseritoInDataTableArticoliDaImpostareComeDaRiallinare(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(3).FormattedValue) = False Then
                    DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(GrigliaComponenti.Rows(RigaDaImpegnare).Cells(3).FormattedValue)
                End If
            End If
        Next

        ' An empty grid leaves the sheet with no commitment movements after the delete.
        If Insert <> "" Then

            Comando.CommandText = Insert
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()

            Comando.Dispose()

        End If

        'Ora Aggiorno gli Articoli da Rialllieare

        If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then
            ' When any component was collected, the produced article's code is appended without a
            ' duplicate check. The three warehouse routines then run in this order, after the
            ' movements have been written.
            DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(CodiceArticoloDaProdurre.Text)
            ImpostaArticoliDaRiallineare(CodiceMagazzino.Text)
            RiallineaGiacenzeGruppoArticoli(CodiceMagazzino.Text)
            ImpostaArticoliDaRiallineareComeNonDaRiallineare()
        End If

    End Sub


End Class
