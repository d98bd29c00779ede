' Runs the production step of a production sheet form: after a chain of guard checks and two
' confirmations, it records the finished article as a stock load and each component as a stock
' unload in TabellaMovimentiArticoli. SQL is built as text in the shared g_Comando, appended to a
' local batch and sent with MySqlCommand over the shared ConnessioneDB in two separate
' ExecuteNonQuery calls. The first batch holds the lot, header and finished-article statements.
' The second holds the component statements. Stock-moving articles are then realigned, the article
' dataset is reloaded, and the sheet is marked as produced.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaProduzione
    Inherits System.Windows.Forms.Form

    Private Sub Produci_Click(sender As System.Object, e As System.EventArgs) Handles Produci.Click
        Dim Comando As New MySqlCommand
        Dim I As Integer
        Dim ComandoSql As String
        Dim NumeroLottoTrovato As String

        ' Under the read licence type production is refused before anything is checked or written.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' When there are unsaved edits, VerificaModificato must return True or the procedure
        ' stops; the sheet is then reloaded before any of its fields or grid cells are read below.
        If Modificato = True Then
            If VerificaModificato() = False Then Exit Sub
            CaricaSchedaProduzione()
        End If

        If GrigliaComponenti.RowCount = 0 Then
            MsgBox("Attenzione nessun articolo da produrre!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Missing components only produce a warning, so the user can still produce with
        ' insufficient stock by answering Yes.
        If EsistenzaArticoliNonDisponibili = True Then
            If MsgBox("Attenzione uno o più componenti per creare l'articolo non sono disponibili, continuare ugualmente con la produzione?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' A lot is optional. When one is typed, it is rejected if it is already recorded for a
        ' different article code.
        If Trim(NumeroLotto.Text) <> "" Then
            If EsitenzaLottoPerAltroArticolo(Trim(CodiceArticoloDaProdurre.Text), Trim(NumeroLotto.Text)) = True Then
                MsgBox("Attenzione, lotto non valido in quanto esistente per un altro articolo!", MsgBoxStyle.Critical)
                NumeroLotto.Focus()
                NumeroLotto.SelectAll()
                Exit Sub
            End If
        End If

        If EsistenzaCodice(Trim(ConvertiInStringa(CodiceArticoloDaProdurre.Text)), "Articolo") = False Then
            MsgBox("Attenzione, il codice: " & CodiceArticoloDaProdurre.Text & " non corrisponde a nessun articolo in magazzino.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' NumeroLottoTrovato stays empty when no lot is typed. Only the result "NonTrovato" from
        ' ControllaNumeroLotto causes a new TabellaLotti row further down.
        NumeroLottoTrovato = ""
        If Trim(NumeroLotto.Text) <> "" Then
            NumeroLottoTrovato = ControllaNumeroLotto(Trim(NumeroLotto.Text), Val(IndiceArticoloDaProdurre.Text), Trim(ConvertiInStringa(CodiceArticoloDaProdurre.Text)), "")
        End If

        If MsgBox("Produrre N° " & QuantitaArticoloDaProdurre.Text & " " & Chr(34) & CodiceArticoloDaProdurre.Text & " - " & DescrizioneArticoloDaProdurre.Text & Chr(34) & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' ComandoSql gathers several semicolon-terminated statements, so they go to the server in
        ' one ExecuteNonQuery call.
        ComandoSql = ""
        Me.Cursor = Cursors.WaitCursor

        ' A new lot row is created as active (Attivo = 1). The expiry is stored only if IsDateCris
        ' accepts the text; otherwise it is stored as Null.
        If Trim(NumeroLotto.Text) <> "" And NumeroLottoTrovato = "NonTrovato" Then
            g_Comando = "INSERT INTO TabellaLotti (IndiceArticoloAssociato, CodiceArticoloAssociato, NumeroLotto, ScadenzaLotto, Attivo) "
            g_Comando = g_Comando & " "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & Val(IndiceArticoloDaProdurre.Text) & ", "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(CodiceArticoloDaProdurre.Text)) & "', "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(NumeroLotto.Text)) & "', "
            If IsDateCris(ScadenzaLotto.Text) = True Then
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(ScadenzaLotto.Text)) & "', "
            Else
                g_Comando = g_Comando & "Null, "
            End If
            g_Comando = g_Comando & "1 "
            g_Comando = g_Comando & ");"
            ComandoSql = ComandoSql & g_Comando
        End If

        ' The sheet header always receives the current lot text and expiry, even when the lot
        ' field is empty.
        g_Comando = "UPDATE TabellaSchedaProduzione SET "
        g_Comando = g_Comando & "NumeroLotto = '" & ConvertiInStringa(NumeroLotto.Text) & "', "
        If IsDateCris(ScadenzaLotto.Text) = True Then
            g_Comando = g_Comando & "ScadenzaLotto = '" & ConvertiInDataPerDBMySQL(DateValue(ScadenzaLotto.Text)) & "' "
        Else
            g_Comando = g_Comando & "ScadenzaLotto = Null "
        End If
        g_Comando = g_Comando & " WHERE indice = " & Val(Indice.Text) & "; "
        ComandoSql = ComandoSql & g_Comando

        ' When committed-quantity tracking is on, the sheet's 'QuantitaImpegnataProduzione'
        ' movements are deleted. These are matched by sheet index and type, so the reservation is
        ' replaced by the real movements written next.
        If g_GestioneImpegnato = True Then
            g_Comando = "DELETE FROM TabellaMovimentiArticoli WHERE IndiceDocumento = " & Val(Indice.Text) & " and TipoMovimento = 'QuantitaImpegnataProduzione' and TipoDocumento = '" & ConvertiInStringa(TipoSchedaProduzione.Text) & "';"
            ComandoSql = ComandoSql & g_Comando
        End If

        ' Articles flagged as not moving stock get no load movement; the header and lot statements
        ' above are still executed.
        If ArticoloCheNonMovimentaMagazzino(ConvertiInStringa(CodiceArticoloDaProdurre.Text)) = False Then
            ' The VALUES list must keep the column order given here. The counterpart fields
            ' (IndiceAnagrafica through CodiceFiscale) are filled with 0 and empty strings,
            ' because a production has no customer or supplier.
            g_Comando = "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, Evaso, DataRiferimentoMovimentoArticoli, CodiceMagazzino, NumeroLotto, ScadenzaLotto, TipoMovimento, DescrizioneDocumento ) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceSchedaProduzione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TipoSchedaProduzione.Text) & "', "
            g_Comando = g_Comando & Val(NumeroSchedaProduzione.Text) & ", "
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
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceArticoloDaProdurre.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(DescrizioneArticoloDaProdurre.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(TrovaDatiArticolo(ConvertiInStringa(CodiceArticoloDaProdurre.Text), "UM")) & "',"
            ' Str always writes a period as decimal separator whatever the regional settings, so
            ' the numbers stay valid SQL literals.
            g_Comando = g_Comando & Str(ConvertiInNumero(QuantitaArticoloDaProdurre.Text)) & ","
            ' The unit price is the total production cost divided by the quantity produced; for
            ' example, a cost of 120 and a quantity of 10 give 12.
            g_Comando = g_Comando & Str(ConvertiInNumero(CostoProduzione.Text) / ConvertiInNumero(QuantitaArticoloDaProdurre.Text)) & ","
            g_Comando = g_Comando & Str(ConvertiInNumero(CostoProduzione.Text)) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(TrovaDatiArticolo(ConvertiInStringa(CodiceArticoloDaProdurre.Text), "CodiceIva")) & "',"
            g_Comando = g_Comando & Str(ConvertiInNumero(TrovaValoreCodiceIva(ConvertiInStringa(TrovaDatiArticolo(ConvertiInStringa(CodiceArticoloDaProdurre.Text), "CodiceIva"))))) & ","
            ' Scarica is left null and Carica gets the produced quantity, so this row is a stock
            ' load of the finished article.
            g_Comando = g_Comando & "null,"
            g_Comando = g_Comando & Str(ConvertiInNumero(QuantitaArticoloDaProdurre.Text)) & ","
            g_Comando = g_Comando & "null,"
            g_Comando = g_Comando & "null,"
            g_Comando = g_Comando & "null,"
            g_Comando = g_Comando & "0,"
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimento.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceMagazzino.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(NumeroLotto.Text) & "', "
            If IsDateCris(ScadenzaLotto.Text) = True Then
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(ScadenzaLotto.Text)) & "', "
            Else
                g_Comando = g_Comando & "Null, "
            End If
            g_Comando = g_Comando & "'Produzione', "
            ' The description has the form "code - type n° number del date", using the sheet's own
            ' code, type, number and date.
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceSchedaProduzione.Text) & " - " & ConvertiInStringa(TipoSchedaProduzione.Text) & " n° " & Val(NumeroSchedaProduzione.Text) & " del " & DateValue(DataSchedaProduzione.Text) & "' "
            g_Comando = g_Comando & ");"
            ComandoSql = ComandoSql & g_Comando
        End If

        ' The first batch is written here, before the component loop, so the lot, header and
        ' finished-article rows are already stored when the component batch runs.
        If ComandoSql <> "" Then
            Comando.CommandText = ComandoSql
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
            ' Clearing the buffer keeps the first batch's statements from being sent again with
            ' the component statements.
            ComandoSql = ""
        End If

        ' Each grid row is one component. Columns used: 3 code, 4 description, 5 unit of measure,
        ' 7 quantity, 9 unit price, 10 VAT code, 12 lot, 13 lot expiry.
        For I = 0 To GrigliaComponenti.RowCount - 1

            ' An unload movement is written only for rows whose column 16 converts to zero; other
            ' rows are skipped here but can still be queued for realignment below.
            If ConvertiInNumero(GrigliaComponenti.Rows(I).Cells(16).FormattedValue) = 0 Then
                g_Comando = "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, Evaso, DataRiferimentoMovimentoArticoli, CodiceMagazzino, NumeroLotto, ScadenzaLotto, TipoMovimento, DescrizioneDocumento) "
                g_Comando = g_Comando & "VALUES ("
                g_Comando = g_Comando & Val(Indice.Text) & ", "
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceSchedaProduzione.Text) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(TipoSchedaProduzione.Text) & "', "
                g_Comando = g_Comando & Val(NumeroSchedaProduzione.Text) & ", "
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
                g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaComponenti.Rows(I).Cells(3).FormattedValue) & "',"
                g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaComponenti.Rows(I).Cells(4).FormattedValue) & "',"
                g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaComponenti.Rows(I).Cells(5).FormattedValue) & "',"
                g_Comando = g_Comando & Str(ConvertiInNumero(GrigliaComponenti.Rows(I).Cells(7).FormattedValue)) & ","
                g_Comando = g_Comando & Str(ConvertiInNumero(GrigliaComponenti.Rows(I).Cells(9).FormattedValue)) & ","
                ' The total is unit price times quantity; for example, 2.5 × 4 gives 10.
                g_Comando = g_Comando & Str(ConvertiInNumero(GrigliaComponenti.Rows(I).Cells(9).FormattedValue) * ConvertiInNumero(GrigliaComponenti.Rows(I).Cells(7).FormattedValue)) & ","
                g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaComponenti.Rows(I).Cells(10).FormattedValue) & "',"
                g_Comando = g_Comando & Str(ConvertiInNumero(TrovaValoreCodiceIva(ConvertiInStringa(GrigliaComponenti.Rows(I).Cells(10).FormattedValue)))) & ","
                ' Here the quantity goes into Scarica and Carica is null, which mirrors the
                ' finished-article row and makes this an unload.
                g_Comando = g_Comando & Str(ConvertiInNumero(GrigliaComponenti.Rows(I).Cells(7).FormattedValue)) & ","
                g_Comando = g_Comando & "null,"
                g_Comando = g_Comando & "null,"
                g_Comando = g_Comando & "null,"
                g_Comando = g_Comando & "null,"
                g_Comando = g_Comando & "0,"
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimento.Text)) & "', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceMagazzino.Text) & "',"
                ' The component's own lot and expiry come from the grid, not from the sheet's lot
                ' fields.
                g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaComponenti.Rows(I).Cells(12).FormattedValue) & "', "
                If IsDateCris(GrigliaComponenti.Rows(I).Cells(13).FormattedValue) = True Then
                    g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(GrigliaComponenti.Rows(I).Cells(13).FormattedValue)) & "', "
                Else
                    g_Comando = g_Comando & "Null, "
                End If
                g_Comando = g_Comando & "'Produzione', "
                g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceSchedaProduzione.Text) & " - " & ConvertiInStringa(TipoSchedaProduzione.Text) & " n° " & Val(NumeroSchedaProduzione.Text) & " del " & DateValue(DataSchedaProduzione.Text) & "' "
                g_Comando = g_Comando & ");"
                ComandoSql = ComandoSql & g_Comando
            End If

            ' Each stock-moving component code is queued once in
            ' DataTableArticoliDaImpostareComeDaRiallinare; the duplicate check stops a code used
            ' in several rows from being queued twice.
            If ArticoloCheNonMovimentaMagazzino(GrigliaComponenti.Rows(I).Cells(3).FormattedValue) = False Then
                If ArticoloGiaInseritoInDataTableArticoliDaImpostareComeDaRiallinare(GrigliaComponenti.Rows(I).Cells(3).FormattedValue) = False Then
                    DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(GrigliaComponenti.Rows(I).Cells(3).FormattedValue)
                End If
            End If

        Next

        ' The component batch reuses the same MySqlCommand object and runs only if at least one
        ' row produced an INSERT.
        If ComandoSql <> "" Then
            Comando.CommandText = ComandoSql
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

        ' The finished article is added to the realignment list only when at least one component
        ' was queued. Flagging, realigning the warehouse's stock, then clearing the flags must run
        ' in this order, all for the sheet's warehouse.
        If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then
            DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(CodiceArticoloDaProdurre.Text)
            ImpostaArticoliDaRiallineare(CodiceMagazzino.Text)
            RiallineaGiacenzeGruppoArticoli(CodiceMagazzino.Text)
            ImpostaArticoliDaRiallineareComeNonDaRiallineare()
        End If

        ' The article dataset is reloaded after the stock writes, so later lookups read the
        ' updated data.
        CaricaDatasetGenericoDiAppoggio("TabellaArticoli")
        ' The sheet is set to status 1 and "Articoli" is marked as updated in the DB only after
        ' both batches have run.
        ImpostaStatoSchedaProduzione(1)

        StringaScriviValoreAggiornamentoDB("Articoli", True)

        ' The log entry is skipped when operation logging is disabled globally.
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Produzione effettuata (Scheda produzione n° " & NumeroSchedaProduzione.Text & " del " & DataSchedaProduzione.Text & ")", False)
        End If

        ' The flags are set last, so an exception in any earlier step leaves ProduzioneEffettuata
        ' unset and Modificato unchanged.
        ProduzioneEffettuata = True

        Modificato = False

        ' Sets a flag on F_PrimoAvvio so its understock situation is refreshed the next time that
        ' form is activated.
        F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True

        Me.Cursor = Cursors.Default
        MsgBox("N° " & QuantitaArticoloDaProdurre.Text & " " & Chr(34) & CodiceArticoloDaProdurre.Text & " - " & DescrizioneArticoloDaProdurre.Text & Chr(34) & " prodotti con successo!", MsgBoxStyle.Information)

    End Sub

End Class
