' Saves the service sheet edited on the form into TabellaSchedaAssistenza over the shared MySQL
' connection ConnessioneDB. The Save handler first runs a chain of checks, and any of them can
' stop the save before the sheet row is written. It may then create the linked anagrafica record,
' recalculate line and document totals, and build either an UPDATE or an INSERT by concatenating
' control values into the global g_Comando. After the write it recovers the new row's Indice for
' inserts and saves the grid lines. It then runs extra steps chosen by the sheet code: "INT"
' sheets get an appointment and a push notification, and "RIP" sheets get their repair state
' published or removed online. It ends by logging the operation and reloading the sheet.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAssistenza
    Inherits Form

    ''' <summary>
    ''' Every Exit Sub path comes before the wait cursor is set, so an aborted save leaves the
    ''' cursor unchanged and writes no sheet row. CreaSchedaAnagrafica may already have run when a
    ''' later check stops the save.
    ''' </summary>
    Private Sub SalvaSchedaAssistenza_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalvaSchedaAssistenza.Click
        Dim Comando As New MySqlCommand
        Dim LeggiScheda As MySqlDataReader
        Dim SqlAggiornamento As Boolean
        Dim NomeAppuntamento As String

        ' With the read-only licence type, saving is blocked outright and nothing else in the
        ' handler runs.
        If DichiarazioniGenerali.g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' The confirmation prompt appears only when NoMSGConfermaOperazione is False and the sheet
        ' already has a nonzero Indice. A new sheet saves without asking, since Val returns 0 for
        ' both empty and non-numeric text.
        If NoMSGConfermaOperazione = False Then
            If Val(Indice.Text) <> 0 Then
                If MsgBox("Attenzione salvare le modifiche apportate alla scheda visualizzata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
        End If

        ' Runs before ControllaCampi and before NumeroSchedaAssistenza is read into the SQL. This
        ' handler does not test its result.
        ControllaSeEsisteNumeroSchedaAssistenza()

        If ControllaCampi() = False Then
            Exit Sub
        End If

        ' Moving the current cell to the last grid row ends any cell edit still in progress, so a
        ' value just typed is in the grid before the lines are totalled and saved. A grid with one
        ' row or fewer is treated as having no lines.
        If RigheAssistenza.RowCount > 1 Then
            RigheAssistenza.Focus()
            RigheAssistenza.CurrentCell = RigheAssistenza.Item(0, RigheAssistenza.RowCount - 1)
        End If

        ' The whole anagrafica handling is skipped for the code "CLIGEN", so that code is kept as
        ' typed.
        If CodiceAnagrafica.Text <> "CLIGEN" Then
            ' For a private user without a RagioneSociale, the name is built as surname, space,
            ' first name: Cognome "A" and Nome "B" give "A B". NonAggiornareAnagrafica is True
            ' only during the assignment, so it reads True in any handler raised by that text
            ' change.
            If UtentePrivato.Checked = True And RagioneSociale.Text = "" Then
                NonAggiornareAnagrafica = True
                RagioneSociale.Text = Cognome.Text & " " & Nome.Text
                NonAggiornareAnagrafica = False
            End If

            ' A record is considered when ControlloPerVerificareSeCreareAnagrafica returns True,
            ' when one is already linked (nonzero IndiceAnagrafica), or when
            ' CreaSempreSchedaAnagrafica is ticked. Otherwise CodiceAnagrafica is cleared. Only an
            ' unlinked sheet goes on to creation, which needs a code, a RagioneSociale and a code
            ' not yet in the archive. With an empty RagioneSociale nothing is created and no
            ' message is shown.
            If ControlloPerVerificareSeCreareAnagrafica() = True Or Val(IndiceAnagrafica.Text) <> 0 Or CreaSempreSchedaAnagrafica.Checked = True Then
                If Val(IndiceAnagrafica.Text) = 0 Then
                    If Trim(CodiceAnagrafica.Text) = "" Then
                        MsgBox("Attenzione, inserire il codice anagrafica!", MsgBoxStyle.Critical)
                        CodiceAnagrafica.Focus()
                        Exit Sub
                    Else
                        If RagioneSociale.Text <> "" Then
                            ' IndiceAnagrafica is 0 on this path, so the existence check runs with
                            ' index 0 and the typed code.
                            If EsistenzaCodiceAnagrafica(Val(IndiceAnagrafica.Text), CodiceAnagrafica.Text) = True Then
                                MsgBox("Attenzione il codice anagrafica è già presente in archivio!", MsgBoxStyle.Critical)
                                Exit Sub
                            Else
                                CreaSchedaAnagrafica()
                            End If
                        End If
                    End If
                End If
            Else
                CodiceAnagrafica.Text = ""
            End If
        End If

        ' Sheets coded "RIP" must describe the item under repair before they can be saved.
        If CodiceSchedaAssistenza.Text = "RIP" Then
            If Trim(DescrizioneArticolo.Text) = "" Then
                MsgBox("Attenzione, la ""Descrizione"" dell'articolo in riparazione deve essere valorizzata!", MsgBoxStyle.Critical)
                DescrizioneArticolo.Focus()
                Exit Sub
            End If
        End If

        ' A sheet is refused only when RagioneSociale is blank and the grid also has no line rows;
        ' either one alone is enough to save.
        If Trim(RagioneSociale.Text) = "" And RigheAssistenza.RowCount <= 1 Then
            MsgBox("Attenzione, impossibile memorizzare una scheda vuota, la ""Ragione Sociale"" deve essere valorizzata!", MsgBoxStyle.Critical)
            RagioneSociale.Focus()
            Exit Sub
        End If

        GroupBoxArticoli.Visible = False

        ' The last grid row is left out, matching the RowCount tests above. TotaleRiga recomputes
        ' a row when its NumColIvato cell converts to 0 while column 9 does not. For example, a
        ' row whose NumColIvato cell gives 0 and whose column 9 gives 10 is recalculated before
        ' CalcolaTotali runs.
        For Riga = 0 To RigheAssistenza.RowCount - 2
            If ConvertiInNumeroPerDB(RigheAssistenza.Rows(Riga).Cells(NumColIvato).FormattedValue) = 0 And ConvertiInNumeroPerDB(RigheAssistenza.Rows(Riga).Cells(9).FormattedValue) <> 0 Then
                TotaleRiga(Riga)
            End If
        Next

        ' Runs after the per-row recalculation so the totals it computes include those rows. The
        ' SQL below reads TotaleImponibile, TotaleIva and TotaleDocumento from the form.
        CalcolaTotali()

        ' From here on the handler has no early exit; the default cursor is restored near the end.
        Me.Cursor = Cursors.WaitCursor

        ' BackgroundWorker1 starts only while confirmation messages are enabled. CancelAsync
        ' merely requests cancellation, so RunWorkerAsync raises an error if the worker is still
        ' busy. On Error Resume Next swallows that error and the save goes on, and On Error GoTo 0
        ' restores normal error handling right after.
        If DichiarazioniGenerali.g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False Then
            On Error Resume Next
            BackgroundWorker1.CancelAsync()
            BackgroundWorker1.RunWorkerAsync()
            On Error GoTo 0
        End If

        ' Semaforo is called with "Rosso" before any database write and with "Verde" only after
        ' the sheet, its lines and the online steps are done.
        Semaforo("Rosso")

        ' An existing row with this Indice selects UPDATE. No row, as for a new sheet whose Indice
        ' is 0, selects INSERT.
        g_Comando = "Select Indice from TabellaSchedaAssistenza where indice = " & Val(Indice.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        LeggiScheda = Comando.ExecuteReader()
        If LeggiScheda.HasRows Then
            g_Comando = "UPDATE TabellaSchedaAssistenza SET "
            g_Comando = g_Comando & "CodiceSchedaAssistenza = '" & ConvertiInStringa(CodiceSchedaAssistenza.Text) & "', "
            g_Comando = g_Comando & "TipoSchedaAssistenza = '" & ConvertiInStringa(TipoSchedaAssistenza.Text) & "', "
            g_Comando = g_Comando & "NumeroSchedaAssistenza = " & Val(NumeroSchedaAssistenza.Text) & ", "
            ' DateValue raises an error if the sheet date text is not a valid date. For the picker
            ' value it keeps only the date part, which ConvertiInDataPerDBMySQL then formats.
            g_Comando = g_Comando & "DataSchedaAssistenza = '" & ConvertiInDataPerDBMySQL(DateValue(DataSchedaAssistenza.Text)) & "', "
            g_Comando = g_Comando & "DataInterventoRiparazione = '" & ConvertiInDataPerDBMySQL(DateValue(DataInterventoRiparazione.Value)) & "', "
            g_Comando = g_Comando & "OraIntervento = '" & ConvertiInStringa(OraIntervento.Text) & "', "
            g_Comando = g_Comando & "DurataIntervento = '" & ConvertiInStringa(DurataIntervento.Text) & "', "
            g_Comando = g_Comando & "Incaricato = '" & ConvertiInStringa(Incaricato.Text) & "', "
            g_Comando = g_Comando & "StatoIntervento = '" & ConvertiInStringa(StatoIntervento.Text) & "', "
            g_Comando = g_Comando & "Annotazioni = '" & ConvertiInStringa(Annotazioni.Text) & "', "


            g_Comando = g_Comando & "IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & ", "
            ' When the code equals the one CalcolaCodiceAnagrafica returns and there is no
            ' RagioneSociale, an empty code is stored. The INSERT branch applies the same rule, so
            ' both paths store the same value.
            If CodiceAnagrafica.Text = CalcolaCodiceAnagrafica() And RagioneSociale.Text = "" Then
                g_Comando = g_Comando & "CodiceAnagrafica = '', "
            Else
                g_Comando = g_Comando & "CodiceAnagrafica = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
            End If
            g_Comando = g_Comando & "RagioneSociale = '" & ConvertiInStringa(RagioneSociale.Text) & "', "
            g_Comando = g_Comando & "Indirizzo = '" & ConvertiInStringa(Indirizzo.Text) & "', "
            g_Comando = g_Comando & "Cap = '" & ConvertiInStringa(Cap.Text) & "', "
            g_Comando = g_Comando & "Comune = '" & ConvertiInStringa(Comune.Text) & "', "
            g_Comando = g_Comando & "Provincia = '" & ConvertiInStringa(Provincia.Text) & "', "
            g_Comando = g_Comando & "PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "', "
            g_Comando = g_Comando & "CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "', "
            g_Comando = g_Comando & "Stato = '" & ConvertiInStringa(Stato.Text) & "', "


            g_Comando = g_Comando & "RagioneSocialeDestinazione = '" & ConvertiInStringa(RagioneSocialeDestinazione.Text) & "', "
            g_Comando = g_Comando & "IndirizzoDestinazione = '" & ConvertiInStringa(IndirizzoDestinazione.Text) & "', "
            g_Comando = g_Comando & "CapDestinazione = '" & ConvertiInStringa(CapDestinazione.Text) & "', "
            g_Comando = g_Comando & "ComuneDestinazione = '" & ConvertiInStringa(ComuneDestinazione.Text) & "', "
            g_Comando = g_Comando & "ProvinciaDestinazione = '" & ConvertiInStringa(ProvinciaDestinazione.Text) & "', "
            g_Comando = g_Comando & "StatoDestinazione = '" & ConvertiInStringa(StatoDestinazione.Text) & "', "
            g_Comando = g_Comando & "TelefonoDestinazione = '" & ConvertiInStringa(TelefonoDestinazione.Text) & "', "
            g_Comando = g_Comando & "NoteDestinazione = '" & ConvertiInStringa(NoteDestinazione.Text) & "', "
            g_Comando = g_Comando & "InterventoRiparazioneRichiesta = '" & ConvertiInStringa(InterventoRiparazioneRichiesta.Text) & "', "
            g_Comando = g_Comando & "InterventoRiparazioneEffettuata = '" & ConvertiInStringa(InterventoRiparazioneEffettuata.Text) & "', "
            ' The progress value is written unquoted as a number.
            g_Comando = g_Comando & "ValoreAvanzamentoRiparazione = " & AvanzamentoRiparazione.Value & ", "
            g_Comando = g_Comando & "DicituraAvanzamentoRiparazione = '" & ConvertiInStringa(ComboStatiAvanzamento.Text) & "', "
            ' Boolean.GetHashCode returns 1 for True and 0 for False, so the checkbox is stored as
            ' 1 or 0.
            g_Comando = g_Comando & "Fatturato = " & Fatturato.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "DocumentoDiRiferimento = '" & ConvertiInStringa(DocumentoDiRiferimento.Text) & "', "
            g_Comando = g_Comando & "ZonaDestinazione = '" & ConvertiInStringa(ZonaDestinazione.Text) & "', "
            g_Comando = g_Comando & "DescrizioneArticolo = '" & ConvertiInStringa(DescrizioneArticolo.Text) & "', "
            g_Comando = g_Comando & "MarcaArticolo = '" & ConvertiInStringa(MarcaArticolo.Text) & "', "
            g_Comando = g_Comando & "ModelloArticolo = '" & ConvertiInStringa(ModelloArticolo.Text) & "', "
            g_Comando = g_Comando & "SerialeArticolo = '" & ConvertiInStringa(SerialeArticolo.Text) & "', "
            g_Comando = g_Comando & "AccessoriArticolo = '" & ConvertiInStringa(AccessoriArticolo.Text) & "', "
            g_Comando = g_Comando & "NoteArticolo = '" & ConvertiInStringa(NoteArticolo.Text) & "', "

            g_Comando = g_Comando & "IvaInclusa = " & IvaInclusa.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "Email = '" & ConvertiInStringa(Email.Text) & "', "
            ' Surname and first name are trimmed after ConvertiInStringa, unlike the other text
            ' fields.
            g_Comando = g_Comando & "Cognome = '" & Trim(ConvertiInStringa(Cognome.Text)) & "', "
            g_Comando = g_Comando & "Nome = '" & Trim(ConvertiInStringa(Nome.Text)) & "', "
            ' TipoAnagrafica is added once for each ticked option. With none ticked, the UPDATE
            ' leaves the column unchanged. The INSERT branch needs exactly one ticked option, or
            ' its value list no longer matches its column list.
            If AziendaPrivata.Checked = True Then g_Comando = g_Comando & "TipoAnagrafica = 'AziendaPrivata', "
            If UtentePrivato.Checked = True Then g_Comando = g_Comando & "TipoAnagrafica = 'UtentePrivato', "
            If PubblicaAmministrazione.Checked = True Then g_Comando = g_Comando & "TipoAnagrafica = 'PubblicaAmministrazione', "
            ' Str always uses a period as decimal separator and puts a leading space before
            ' non-negative numbers. A total of 12.5 is therefore written as " 12.5" whatever the
            ' regional settings.
            g_Comando = g_Comando & "TotaleImponibile = " & Str(ConvertiInNumero(TotaleImponibile.Text)) & ", "
            g_Comando = g_Comando & "TotaleIva = " & Str(ConvertiInNumero(TotaleIva.Text)) & ", "
            g_Comando = g_Comando & "TotaleDocumento = " & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "
            g_Comando = g_Comando & "CodiceDestinazione = '" & ConvertiInStringa(CodiceDestinazione.Text) & "', "
            g_Comando = g_Comando & "CodiceUfficio = '" & ConvertiInStringa(CodiceUfficio.Text) & "', "
            g_Comando = g_Comando & "PEC = '" & ConvertiInStringa(PEC.Text) & "', "
            ' The last assignment has no trailing comma before WHERE, so a column added after it
            ' must also move the comma.
            g_Comando = g_Comando & "Altro = '" & ConvertiInStringa(Altro.Text) & "' "

            g_Comando = g_Comando & " WHERE indice = " & Val(Indice.Text) & " "
            ' SqlAggiornamento is False for an UPDATE and True for an INSERT. The Indice lookup,
            ' CalcolaIdWeb and the log entry use it to tell a new sheet from a modified one.
            SqlAggiornamento = False
            SchedaModificata = True
        Else
            ' Values are appended in exactly the order of this column list, one per column; a new
            ' column needs its value at the same position.
            g_Comando = "INSERT INTO TabellaSchedaAssistenza (CodiceSchedaAssistenza, TipoSchedaAssistenza, NumeroSchedaAssistenza, DataSchedaAssistenza, DataInterventoRiparazione, OraIntervento, DurataIntervento, Incaricato, StatoIntervento, Annotazioni, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Stato, RagioneSocialeDestinazione, IndirizzoDestinazione, CapDestinazione, ComuneDestinazione, ProvinciaDestinazione, StatoDestinazione, TelefonoDestinazione, NoteDestinazione, InterventoRiparazioneRichiesta, InterventoRiparazioneEffettuata, ValoreAvanzamentoRiparazione, DicituraAvanzamentoRiparazione, Fatturato, DocumentoDiRiferimento, ZonaDestinazione, DescrizioneArticolo, MarcaArticolo, ModelloArticolo, SerialeArticolo, AccessoriArticolo, NoteArticolo, IvaInclusa, Email, Cognome, Nome, TipoAnagrafica, TotaleImponibile, TotaleIva, TotaleDocumento, CodiceDestinazione, CodiceUfficio, PEC, Altro ) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceSchedaAssistenza.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TipoSchedaAssistenza.Text) & "', "
            g_Comando = g_Comando & "" & Val(NumeroSchedaAssistenza.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataSchedaAssistenza.Text)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataInterventoRiparazione.Value)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(OraIntervento.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DurataIntervento.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Incaricato.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StatoIntervento.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Annotazioni.Text) & "', "
            g_Comando = g_Comando & "" & Val(IndiceAnagrafica.Text) & ", "
            ' Same empty-code rule as in the UPDATE branch.
            If CodiceAnagrafica.Text = CalcolaCodiceAnagrafica() And RagioneSociale.Text = "" Then
                g_Comando = g_Comando & "'', "
            Else
                g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
            End If

            g_Comando = g_Comando & "'" & ConvertiInStringa(RagioneSociale.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Indirizzo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Cap.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Comune.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Provincia.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(PartitaIva.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceFiscale.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Stato.Text) & "', "


            g_Comando = g_Comando & "'" & ConvertiInStringa(RagioneSocialeDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(IndirizzoDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CapDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(ComuneDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(ProvinciaDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(StatoDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TelefonoDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(NoteDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(InterventoRiparazioneRichiesta.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(InterventoRiparazioneEffettuata.Text) & "', "

            ' Numeric fields go in unquoted; text fields are wrapped in single quotes after
            ' ConvertiInStringa.
            g_Comando = g_Comando & "" & AvanzamentoRiparazione.Value & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(ComboStatiAvanzamento.Text) & "', "
            g_Comando = g_Comando & "" & Fatturato.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DocumentoDiRiferimento.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(ZonaDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DescrizioneArticolo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(MarcaArticolo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(ModelloArticolo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(SerialeArticolo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(AccessoriArticolo.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(NoteArticolo.Text) & "', "


            g_Comando = g_Comando & "" & IvaInclusa.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Email.Text) & "', "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(Cognome.Text)) & "', "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(Nome.Text)) & "', "
            If AziendaPrivata.Checked = True Then g_Comando = g_Comando & "'AziendaPrivata', "
            If UtentePrivato.Checked = True Then g_Comando = g_Comando & "'UtentePrivato', "
            If PubblicaAmministrazione.Checked = True Then g_Comando = g_Comando & "'PubblicaAmministrazione', "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(TotaleImponibile.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(TotaleIva.Text)) & ", "
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(TotaleDocumento.Text)) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceDestinazione.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceUfficio.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(PEC.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Altro.Text) & "' "
            g_Comando = g_Comando & ") "
            SqlAggiornamento = True
            SchedaCreata = True
        End If
        ' The SELECT reader must be closed before ExecuteNonQuery, because a MySqlConnection
        ' cannot run another command while a data reader is open on it.
        LeggiScheda.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Comando.ExecuteNonQuery()
        Comando.Dispose()

        If SqlAggiornamento = True Then
            ' After an INSERT, the new row's Indice is found again by sheet code, number and date
            ' and written back to the form. It is in place before SalvaRighe, and the push
            ' notification later reads Val(Indice.Text). If several rows match, the first one read
            ' is used; if none matches, Indice keeps its previous text.
            g_Comando = "Select Indice from TabellaSchedaAssistenza where CodiceSchedaAssistenza = '" & ConvertiInStringa(CodiceSchedaAssistenza.Text) & "' and NumeroSchedaAssistenza = " & Val(NumeroSchedaAssistenza.Text) & " and DataSchedaAssistenza = '" & ConvertiInDataPerDBMySQL(DateValue(DataSchedaAssistenza.Text)) & "' "
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            LeggiScheda = Comando.ExecuteReader()
            If LeggiScheda.HasRows Then
                LeggiScheda.Read()
                Indice.Text = LeggiScheda("Indice")
            End If
            LeggiScheda.Close()
        End If

        ' Lines are saved only after the sheet row exists and Indice has been filled in.
        SalvaRighe()


        ' For "INT" sheets an appointment is created and a flag is set on F_PrimoAvvio. A flag is
        ' set on F_CalendarioAppuntamenti too, but only while that form is visible.
        If CodiceSchedaAssistenza.Text = "INT" Then
            CreaAppuntamento()
            F_PrimoAvvio.EseguiControlloPresenzaAppuntamentoOdiernoInActivated = True
            If F_CalendarioAppuntamenti.Visible = True Then
                F_CalendarioAppuntamenti.AppuntamentoCreatoModificato = True
            End If
        End If

        ' For "RIP" sheets, CalcolaIdWeb runs only on creation. Depending on
        ' g_PubblicaStatoRiparazione, the online repair state is either updated or deleted, each
        ' through two calls, one of them the _ServerVecchio variant.
        If CodiceSchedaAssistenza.Text = "RIP" Then
            If SqlAggiornamento = True Then
                CalcolaIdWeb()
            End If

            If DichiarazioniGenerali.g_PubblicaStatoRiparazione = True Then
                AggiornaStatoRiparazioneOnLine()
                AggiornaStatoRiparazioneOnLine_ServerVecchio()
            Else
                CancellaStatoRiparazioneOnLine()
                CancellaStatoRiparazioneOnLine_ServerVecchio()
            End If
        End If

        Semaforo("Verde")
        NomeAppuntamento = ""

        ' Sent after Semaforo("Verde") and only for "INT" sheets. It passes the sheet and
        ' anagrafica indices, the date converted by TrasformaDataPerJson, the time and Incaricato.
        If CodiceSchedaAssistenza.Text = "INT" Then
            NomeAppuntamento = InviaNotificaPushApp(Val(Indice.Text), Val(IndiceAnagrafica.Text), TrasformaDataPerJson(DataSchedaAssistenza.Text), OraIntervento.Text, Incaricato.Text)
        End If

        ' Unless logging is disabled, the entry says creation or modification according to
        ' SqlAggiornamento and names the sheet type, number and date.
        If DichiarazioniGenerali.g_DisabilitaLogOperazioni = False Then
            If SqlAggiornamento = True Then
                ScriviLog(DichiarazioniGenerali.g_Utente, My.Computer.Name, Now, "Creazione scheda assistenza (" & TipoSchedaAssistenza.Text & " n° " & NumeroSchedaAssistenza.Text & " del " & DataSchedaAssistenza.Text & ")", False)
            Else
                ScriviLog(DichiarazioniGenerali.g_Utente, My.Computer.Name, Now, "Modifica scheda assistenza (" & TipoSchedaAssistenza.Text & " n° " & NumeroSchedaAssistenza.Text & " del " & DataSchedaAssistenza.Text & ")", False)
            End If
        End If


        ' CliccatoPulsanteSalva reads True only while CaricaSchedaAssistenza runs. Modificato is
        ' cleared after the reload, so anything the reload marks as modified is reset.
        CliccatoPulsanteSalva = True
        CaricaSchedaAssistenza()
        CliccatoPulsanteSalva = False
        RegistrazioneCompletata = True
        Modificato = False
        GroupBoxProblemiDiCalcoloSuScheda.Visible = False
        F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True
        Me.Cursor = Cursors.Default

        ' Under the same condition that started BackgroundWorker1,
        ' g_ChiudiFormComunicazioneDatabaseWeb is raised once the save is done.
        If DichiarazioniGenerali.g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False Then
            DichiarazioniGenerali.g_ChiudiFormComunicazioneDatabaseWeb = True
        End If

        ' The global is reset after use, so setting it to True suppresses the worker and the
        ' closing flag for this one save only.
        If DichiarazioniGenerali.g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = True Then
            DichiarazioniGenerali.g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False
        End If


    End Sub

End Class
