' Navigation and saving for a production sheet form, backed by TabellaSchedaProduzione through the
' shared connection ConnessioneDB. Avanti and Indietro move the sheet number up or down by one
' within the current code and the year of DataSchedaProduzione. When that year has no further
' sheets they cross into the next or previous year, and they pass the Indice they find to
' CaricaSchedaProduzione. The save handler validates the form, then updates or inserts depending
' on whether Indice matches a stored row, and reloads the sheet. Each handler first checks
' Modificato through VerificaModificato, so unsaved edits can cancel the action.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaProduzione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves forward one sheet number within the same code and year. For example, at sheet 5 of
    ''' 2023 with sheet 7 stored, the first query finds a later sheet, so the number becomes 6. If
    ''' sheet 6 exists it is loaded; otherwise the form is left empty with number 6. When 2023 has
    ''' nothing after 5, the lowest-numbered sheet of 2024 is loaded instead.
    ''' </summary>
    Private Sub Avanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Avanti.Click
        Dim Cmd As New MySqlCommand
        Dim It As MySqlDataReader
        Dim NumeroRecord As Long

        ' When VerificaModificato returns False, the handler stops before the cursor changes or
        ' any query runs, so the unsaved form is kept as it is.
        If Modificato Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The parameter is added once and serves every query below, because later steps replace
        ' only CommandText on the same command.
        Cmd.Parameters.AddWithValue("@CodiceSchedaProduzione", CodiceSchedaProduzione.Text)

        ' This query only tests whether any later sheet exists. Val turns a non-numeric number
        ' field into 0, and DateValue throws if the date text is not a valid date.
        g_Comando = " select Indice from TabellaSchedaProduzione" & _
                    " where numeroSchedaProduzione > " & Val(NumeroSchedaProduzione.Text) & _
                    "  and CodiceSchedaProduzione = @CodiceSchedaProduzione" & _
                    " and year(dataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) & _
                    " order by numeroSchedaProduzione "

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB

        It = Cmd.ExecuteReader

        If It.HasRows Then
            It.Close()
            ' The number steps by exactly one rather than jumping to the next stored number, so
            ' gaps in the numbering are visited too.
            NumeroSchedaProduzione.Text = Val(NumeroSchedaProduzione.Text) + 1
            ' NumeroRecord keeps the stepped number so it can be written back into the field after
            ' the clearing calls in the no-row branch.
            NumeroRecord = Val(NumeroSchedaProduzione.Text)
            g_Comando = " select Indice from TabellaSchedaProduzione" & _
                    " where numeroSchedaProduzione = " & Val(NumeroSchedaProduzione.Text) & _
                    "  and CodiceSchedaProduzione = @CodiceSchedaProduzione" & _
                    " and year(dataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) & _
                    " "

            Cmd.CommandText = g_Comando
            Cmd.Connection = ConnessioneDB

            It = Cmd.ExecuteReader

            If It.HasRows Then
                It.Read()

                PulisciCampi()

                Indice.Text = It.Item("Indice")
                It.Close()

                CaricaSchedaProduzione()
            Else
                ' There is no sheet with the stepped number, so the form is cleared and the grid
                ' refreshed. The number is then restored, leaving an empty sheet that carries that
                ' number.
                It.Close()
                PulisciCampi()

                AggiornaGrigliaComponenti()

                NumeroSchedaProduzione.Text = NumeroRecord
            End If
        Else
            It.Close()
            ' No later sheet exists this year, so this checks the following year. Because + binds
            ' tighter than &, 2023 is concatenated as 2024.
            g_Comando = " select Indice from TabellaSchedaProduzione" & _
                        " where CodiceSchedaProduzione = @CodiceSchedaProduzione" & _
                        " and year(dataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) + 1 & _
                        " "

            Cmd.CommandText = g_Comando
            Cmd.Connection = ConnessioneDB

            It = Cmd.ExecuteReader

            If It.HasRows Then
                It.Close()
                ' Ascending order with a single Read picks the lowest-numbered sheet of the next
                ' year. If no sheet matches, the form stays unchanged, but Modificato is still
                ' reset below.
                g_Comando = " select Indice from TabellaSchedaProduzione" & _
                        " where CodiceSchedaProduzione = @CodiceSchedaProduzione" & _
                        " and year(dataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) + 1 & _
                        " order by numeroSchedaProduzione"

                Cmd.CommandText = g_Comando
                Cmd.Connection = ConnessioneDB

                It = Cmd.ExecuteReader

                If It.HasRows Then
                    It.Read()

                    PulisciCampi()

                    Indice.Text = It.Item("Indice")
                    It.Close()

                    CaricaSchedaProduzione()
                Else
                    It.Close()
                End If

            Else
                It.Close()
            End If

        End If

        Me.Cursor = Cursors.Default

        ' This runs on every path, including when nothing was found or loaded.
        Modificato = False

    End Sub

    ''' <summary>
    ''' Mirror image of Avanti. For example, at sheet 5 of 2023 with sheet 3 stored, the number
    ''' becomes 4, and the form either loads 4 or stays empty with number 4. With no earlier sheet
    ''' in 2023, it loads the highest-numbered sheet of 2022.
    ''' </summary>
    Private Sub Indietro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indietro.Click
        Dim Cmd As New MySqlCommand
        Dim It As MySqlDataReader
        Dim NumeroRecord As Long

        If Modificato Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        Cmd.Parameters.AddWithValue("@CodiceSchedaProduzione", CodiceSchedaProduzione.Text)

        g_Comando = " select Indice from TabellaSchedaProduzione" & _
                    " where numeroSchedaProduzione < " & Val(NumeroSchedaProduzione.Text) & _
                    "  and CodiceSchedaProduzione = @CodiceSchedaProduzione" & _
                    " and year(dataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) & _
                    " order by numeroSchedaProduzione "

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB

        It = Cmd.ExecuteReader

        If It.HasRows Then
            It.Close()
            ' The number steps down by exactly one; Val of an empty field gives 0, so the result
            ' would be -1.
            NumeroSchedaProduzione.Text = Val(NumeroSchedaProduzione.Text) - 1
            NumeroRecord = Val(NumeroSchedaProduzione.Text)
            g_Comando = " select Indice from TabellaSchedaProduzione" & _
                    " where numeroSchedaProduzione = " & Val(NumeroSchedaProduzione.Text) & _
                    "  and CodiceSchedaProduzione = @CodiceSchedaProduzione" & _
                    " and year(dataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) & _
                    " "

            Cmd.CommandText = g_Comando
            Cmd.Connection = ConnessioneDB

            It = Cmd.ExecuteReader

            If It.HasRows Then
                It.Read()

                PulisciCampi()

                Indice.Text = It.Item("Indice")
                It.Close()

                CaricaSchedaProduzione()
            Else
                It.Close()

                PulisciCampi()

                AggiornaGrigliaComponenti()

                NumeroSchedaProduzione.Text = NumeroRecord
            End If
        Else
            It.Close()
            ' Evaluated before the concatenation, the year becomes the previous one, for example
            ' 2023 becomes 2022.
            g_Comando = " select Indice from TabellaSchedaProduzione" & _
                        " where CodiceSchedaProduzione = @CodiceSchedaProduzione" & _
                        " and year(dataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) - 1 & _
                        " "

            Cmd.CommandText = g_Comando
            Cmd.Connection = ConnessioneDB

            It = Cmd.ExecuteReader

            If It.HasRows Then
                It.Close()
                ' Descending order makes the single Read return the last sheet of the previous
                ' year, so stepping back from the first sheet of a year lands on the end of the
                ' year before.
                g_Comando = " select Indice from TabellaSchedaProduzione" & _
                        " where CodiceSchedaProduzione = @CodiceSchedaProduzione" & _
                        " and year(dataSchedaProduzione) = " & Year(DateValue(DataSchedaProduzione.Text)) - 1 & _
                        " order by numeroSchedaProduzione desc"

                Cmd.CommandText = g_Comando
                Cmd.Connection = ConnessioneDB

                It = Cmd.ExecuteReader

                If It.HasRows Then
                    It.Read()

                    PulisciCampi()

                    Indice.Text = It.Item("Indice")
                    It.Close()

                    CaricaSchedaProduzione()
                Else
                    It.Close()
                End If

            Else
                It.Close()
            End If

        End If

        Me.Cursor = Cursors.Default

        Modificato = False

    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click

        If Modificato Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        Close()

    End Sub

    ''' <summary>
    ''' Validates the form, then writes it as an UPDATE when Indice matches a stored row and as an
    ''' INSERT otherwise. For an insert it reads back the new Indice, then logs the change, reloads
    ''' the sheet and reserves articles if that setting is enabled.
    ''' </summary>
    Private Sub SalvaSchedaProduzione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaSchedaProduzione.Click
        Dim Cmd As New MySqlCommand
        Dim It As MySqlDataReader
        Dim Inserisci As Boolean

        ' A "SollerixRead" licence cannot save, so it stops before any check or write.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' This runs before ControllaCampi and the article check, so both see the fields as
        ' CaricaArticoloDaProdurre leaves them.
        CaricaArticoloDaProdurre()

        If ControllaCampi() = False Then
            Exit Sub
        End If

        ' The article code is checked with the "ArticoloCompostoProduzione" kind; a False result
        ' cancels the save with no write.
        If ControllaEsistenzaArticolo(CodiceArticoloDaProdurre.Text, "ArticoloCompostoProduzione") = False Then

            MsgBox("Attenzione l'articolo da produrre non esiste!", MsgBoxStyle.Critical)

            Exit Sub
        End If

        ' Confirmation is asked only for a sheet that already has a nonzero Indice, so a new sheet
        ' with Indice 0 saves without a prompt.
        If Val(Indice.Text) <> 0 Then
            If MsgBox("Attenzione salvare le modifiche apportate alla scheda di produzione visualizzata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        'controllo se esiste il numero della scheda che inserisco
        ControllaSeEsisteNumeroSchedaProduzione()

        Me.Cursor = Cursors.WaitCursor

        ' The choice between update and insert rests on whether this Indice exists in the table,
        ' so both 0 and an Indice with no stored row lead to an INSERT.
        g_Comando = "Select Indice from TabellaSchedaProduzione" & _
                    " where indice = " & Val(Indice.Text) _
                    & " "

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB

        It = Cmd.ExecuteReader

        If It.HasRows Then

            g_Comando = "UPDATE TabellaSchedaProduzione SET "

            g_Comando = g_Comando & "CodiceSchedaProduzione = @CodiceSchedaProduzione, "
            g_Comando = g_Comando & "TipoSchedaProduzione = @TipoSchedaProduzione, "
            ' Numbers and dates are concatenated into the text, while text fields go through the
            ' parameters added after the branch.
            g_Comando = g_Comando & "NumeroSchedaProduzione = " & Val(NumeroSchedaProduzione.Text) & ", "
            g_Comando = g_Comando & "DataSchedaProduzione = '" & ConvertiInDataPerDBMySQL(DateValue(DataSchedaProduzione.Text)) & "', "
            g_Comando = g_Comando & "Annotazioni = @Annotazioni, "
            g_Comando = g_Comando & "DataRiferimento = '" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimento.Text)) & "', "
            g_Comando = g_Comando & "IndiceArticoloDaProdurre = " & Val(IndiceArticoloDaProdurre.Text) & ", "
            g_Comando = g_Comando & "CodiceArticoloDaProdurre = @CodiceArticoloDaProdurre, "
            g_Comando = g_Comando & "DescrizioneArticoloDaProdurre = @DescrizioneArticoloDaProdurre, "
            ' Str always writes a period as the decimal separator, whatever the regional settings
            ' are.
            g_Comando = g_Comando & "QuantitaArticoloDaProdurre = " & Str(ConvertiInNumero(QuantitaArticoloDaProdurre.Text)) & ", "
            g_Comando = g_Comando & "CodiceMagazzino = @CodiceMagazzino, "
            g_Comando = g_Comando & "NumeroLotto = @NumeroLotto, "
            ' When IsDateCris rejects ScadenzaLotto, for example on empty text, the column is set
            ' to NULL.
            If IsDateCris(ScadenzaLotto.Text) Then
                g_Comando = g_Comando & "ScadenzaLotto = '" & ConvertiInDataPerDBMySQL(DateValue(ScadenzaLotto.Text)) & "' "
            Else
                g_Comando = g_Comando & "ScadenzaLotto = Null "
            End If

            g_Comando = g_Comando & " WHERE indice = " & Val(Indice.Text) & " "

            Inserisci = False

            ' SchedaModificata and SchedaCreata are set here, before the write runs, and each
            ' branch sets only its own flag.
            SchedaModificata = True

        Else

            g_Comando = "INSERT INTO TabellaSchedaProduzione (CodiceSchedaProduzione, TipoSchedaProduzione, NumeroSchedaProduzione, DataSchedaProduzione, Annotazioni, DataRiferimento, IndiceArticoloDaProdurre, CodiceArticoloDaProdurre, DescrizioneArticoloDaProdurre, QuantitaArticoloDaProdurre, StatoSchedaProduzione, CodiceMagazzino, NumeroLotto, ScadenzaLotto) "

            g_Comando = g_Comando & "VALUES ("

            g_Comando = g_Comando & "@CodiceSchedaProduzione, "
            g_Comando = g_Comando & "@TipoSchedaProduzione, "
            g_Comando = g_Comando & "" & Val(NumeroSchedaProduzione.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataSchedaProduzione.Text)) & "', "
            g_Comando = g_Comando & "@Annotazioni, "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimento.Text)) & "', "
            g_Comando = g_Comando & "" & Val(IndiceArticoloDaProdurre.Text) & ", "
            g_Comando = g_Comando & "@CodiceArticoloDaProdurre, "
            g_Comando = g_Comando & "@DescrizioneArticoloDaProdurre, "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(QuantitaArticoloDaProdurre.Text)) & ", "
            ' New sheets always start with StatoSchedaProduzione 0. The UPDATE branch leaves that
            ' column untouched.
            g_Comando = g_Comando & "" & 0 & ", "
            g_Comando = g_Comando & "@CodiceMagazzino, "
            g_Comando = g_Comando & "@NumeroLotto, "
            If IsDateCris(ScadenzaLotto.Text) Then
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(ScadenzaLotto.Text)) & "' "
            Else
                g_Comando = g_Comando & "Null "
            End If
            g_Comando = g_Comando & ") "

            Inserisci = True

            SchedaCreata = True

        End If

        ' The reader must be closed before the same connection executes the write.
        It.Close()

        Cmd.Parameters.AddWithValue("@CodiceSchedaProduzione", CodiceSchedaProduzione.Text)
        Cmd.Parameters.AddWithValue("@TipoSchedaProduzione", TipoSchedaProduzione.Text)
        Cmd.Parameters.AddWithValue("@Annotazioni", Annotazioni.Text)
        Cmd.Parameters.AddWithValue("@CodiceArticoloDaProdurre", CodiceArticoloDaProdurre.Text)
        ' Mid keeps at most the first 255 characters; a shorter description passes unchanged.
        Cmd.Parameters.AddWithValue("@DescrizioneArticoloDaProdurre", Mid(DescrizioneArticoloDaProdurre.Text, 1, 255))
        Cmd.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)
        Cmd.Parameters.AddWithValue("@NumeroLotto", NumeroLotto.Text)

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB

        Cmd.ExecuteNonQuery()
        Cmd.Dispose()

        If Inserisci Then
            ' The new Indice is taken as the largest Indice above 0, which relies on the
            ' just-inserted row holding the highest value.
            g_Comando = "Select Indice from TabellaSchedaProduzione" & _
                        " where indice > 0" & _
                        " order by indice desc"

            Cmd.CommandText = g_Comando
            Cmd.Connection = ConnessioneDB

            It = Cmd.ExecuteReader

            If It.HasRows Then
                It.Read()
                Indice.Text = It.Item("Indice")
            End If

            It.Close()

        End If

        ' SalvaArticoli is called only when the component grid has no rows.
        If GrigliaComponenti.RowCount = 0 Then
            SalvaArticoli()
        End If

        ' Logging is skipped when g_DisabilitaLogOperazioni is True; otherwise the message records
        ' the sheet number and date as typed in the form.
        If g_DisabilitaLogOperazioni = False Then
            If Inserisci Then
                ScriviLog(g_Utente, My.Computer.Name, DateTime.Now, "Creazione scheda produzione (n° " & NumeroSchedaProduzione.Text & " del " & DataSchedaProduzione.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, DateTime.Now, "Modifica scheda produzione (n° " & NumeroSchedaProduzione.Text & " del " & DataSchedaProduzione.Text & ")", False)
            End If
        End If

        ' The reload uses the Indice now in the form, which for inserts is the one read back
        ' above.
        CaricaSchedaProduzione()

        'qui richiamo la scrittura dell'impegnato
        If g_GestioneImpegnato = True Then
            ' ImpegnaArticoli runs after the reload, so it sees the sheet as it was just read back
            ' from the table.
            ImpegnaArticoli()
        End If

        ' RegistrazioneCompletata and the cleared Modificato flag are set only on a completed
        ' save; every earlier exit leaves them unchanged.
        RegistrazioneCompletata = True

        Modificato = False

        Me.Cursor = Cursors.Default

        F_MsgBox.ShowDialog()

    End Sub

End Class
